Partial Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblMainStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblMainStatus.TabIndex = 28
        Me.lblMainStatus.Text = "Status :"
        Me.lblMainStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMainRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblMainRecord.Location = New System.Drawing.Point(14, 160)
        Me.lblMainRecord.Name = "lblMainRecord"
        Me.lblMainRecord.Size = New System.Drawing.Size(110, 15)
        Me.lblMainRecord.TabIndex = 27
        Me.lblMainRecord.Text = "Record :"
        Me.lblMainRecord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GridCategoryMain.AllowUserToAddRows = False
        Me.GridCategoryMain.AllowUserToDeleteRows = False
        Me.GridCategoryMain.AllowUserToResizeColumns = False
        Me.GridCategoryMain.AllowUserToResizeRows = False
        Me.GridCategoryMain.BackgroundColor = System.Drawing.Color.White
        Me.GridCategoryMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCategoryMain.Location = New System.Drawing.Point(12, 85)
        Me.GridCategoryMain.MultiSelect = False
        Me.GridCategoryMain.Name = "GridCategoryMain"
        Me.GridCategoryMain.RowHeadersVisible = False
        Me.GridCategoryMain.RowTemplate.Height = 20
        Me.GridCategoryMain.RowTemplate.ReadOnly = True
        Me.GridCategoryMain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridCategoryMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCategoryMain.Size = New System.Drawing.Size(275, 72)
        Me.GridCategoryMain.TabIndex = 12
        '
        'TabTag
        '
        Me.TabTag.BackColor = System.Drawing.SystemColors.Control
        Me.TabTag.Controls.Add(Me.btnTagHelp)
        Me.TabTag.Controls.Add(Me.lblStatusTag)
        Me.TabTag.Controls.Add(Me.lblRecordTag)
        Me.TabTag.Controls.Add(Me.Category)
        Me.TabTag.Controls.Add(Me.lblCategory)
        Me.TabTag.Controls.Add(Me.Tags)
        Me.TabTag.Controls.Add(Me.lblTag)
        Me.TabTag.Controls.Add(Me.sAlias)
        Me.TabTag.Controls.Add(Me.lblAlias)
        Me.TabTag.Controls.Add(Me.lblSCateTag)
        Me.TabTag.Controls.Add(Me.cboSCateTag)
        Me.TabTag.Controls.Add(Me.lblMCateTag)
        Me.TabTag.Controls.Add(Me.cboMCateTag)
        Me.TabTag.Controls.Add(Me.btnPrevious)
        Me.TabTag.Controls.Add(Me.btnNext)
        Me.TabTag.Controls.Add(Me.btnLast)
        Me.TabTag.Controls.Add(Me.btnFirst)
        Me.TabTag.Controls.Add(Me.DataGridView1)
        Me.TabTag.Controls.Add(Me.btnRollBack)
        Me.TabTag.Controls.Add(Me.btnAdd)
        Me.TabTag.Controls.Add(Me.btnUpdate)
        Me.TabTag.Controls.Add(Me.btnDel)
        Me.TabTag.Controls.Add(Me.btnCommit)
        Me.TabTag.Controls.Add(Me.btnQuery)
        Me.TabTag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTag.Location = New System.Drawing.Point(4, 24)
        Me.TabTag.Name = "TabTag"
        Me.TabTag.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTag.Size = New System.Drawing.Size(937, 547)
        Me.TabTag.TabIndex = 0
        Me.TabTag.Text = "Tag"
        '
        'lblStatusTag
        '
        Me.lblStatusTag.AutoSize = True
        Me.lblStatusTag.ForeColor = System.Drawing.Color.Blue
        Me.lblStatusTag.Location = New System.Drawing.Point(140, 500)
        Me.lblStatusTag.Name = "lblStatusTag"
        Me.lblStatusTag.Size = New System.Drawing.Size(48, 15)
        Me.lblStatusTag.TabIndex = 190
        Me.lblStatusTag.Text = "Status :"
        '
        'lblRecordTag
        '
        Me.lblRecordTag.AutoSize = True
        Me.lblRecordTag.ForeColor = System.Drawing.Color.Blue
        Me.lblRecordTag.Location = New System.Drawing.Point(14, 500)
        Me.lblRecordTag.Name = "lblRecordTag"
        Me.lblRecordTag.Size = New System.Drawing.Size(53, 15)
        Me.lblRecordTag.TabIndex = 189
        Me.lblRecordTag.Text = "Record :"
        '
        'Category
        '
        Me.Category.Location = New System.Drawing.Point(497, 17)
        Me.Category.MaxLength = 12
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(99, 21)
        Me.Category.TabIndex = 167
        Me.Category.TabStop = False
        Me.Category.Tag = ""
        Me.Category.Visible = False
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(439, 20)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(56, 15)
        Me.lblCategory.TabIndex = 188
        Me.lblCategory.Text = "Category"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCategory.Visible = False
        '
        'Tags
        '
        Me.Tags.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tags.Location = New System.Drawing.Point(54, 82)
        Me.Tags.MaxLength = 5
        Me.Tags.Name = "Tags"
        Me.Tags.Size = New System.Drawing.Size(58, 21)
        Me.Tags.TabIndex = 164
        Me.Tags.Tag = "Key"
        '
        'lblTag
        '
        Me.lblTag.Location = New System.Drawing.Point(14, 85)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(38, 15)
        Me.lblTag.TabIndex = 186
        Me.lblTag.Text = "Tag"
        Me.lblTag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sAlias
        '
        Me.sAlias.Location = New System.Drawing.Point(201, 82)
        Me.sAlias.MaxLength = 100
        Me.sAlias.Name = "sAlias"
        Me.sAlias.Size = New System.Drawing.Size(505, 21)
        Me.sAlias.TabIndex = 168
        Me.sAlias.Tag = ""
        '
        'lblAlias
        '
        Me.lblAlias.Location = New System.Drawing.Point(165, 85)
        Me.lblAlias.Name = "lblAlias"
        Me.lblAlias.Size = New System.Drawing.Size(34, 15)
        Me.lblAlias.TabIndex = 184
        Me.lblAlias.Text = "Alias"
        Me.lblAlias.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSCateTag
        '
        Me.lblSCateTag.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateTag.Location = New System.Drawing.Point(368, 55)
        Me.lblSCateTag.Name = "lblSCateTag"
        Me.lblSCateTag.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateTag.TabIndex = 182
        Me.lblSCateTag.Text = "Secondary Category"
        Me.lblSCateTag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateTag
        '
        Me.cboSCateTag.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateTag.FormattingEnabled = True
        Me.cboSCateTag.Location = New System.Drawing.Point(487, 51)
        Me.cboSCateTag.Name = "cboSCateTag"
        Me.cboSCateTag.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateTag.TabIndex = 163
        Me.cboSCateTag.Tag = "ByPass"
        '
        'lblMCateTag
        '
        Me.lblMCateTag.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateTag.Location = New System.Drawing.Point(14, 55)
        Me.lblMCateTag.Name = "lblMCateTag"
        Me.lblMCateTag.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateTag.TabIndex = 181
        Me.lblMCateTag.Text = "Primary Category"
        Me.lblMCateTag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateTag
        '
        Me.cboMCateTag.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateTag.FormattingEnabled = True
        Me.cboMCateTag.Location = New System.Drawing.Point(117, 51)
        Me.cboMCateTag.Name = "cboMCateTag"
        Me.cboMCateTag.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateTag.TabIndex = 162
        Me.cboMCateTag.Tag = "ByPass"
        '
        'btnPrevious
        '
        Me.btnPrevious.Image = CType(resources.GetObject("btnPrevious.Image"), System.Drawing.Image)
        Me.btnPrevious.Location = New System.Drawing.Point(48, 12)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(36, 30)
        Me.btnPrevious.TabIndex = 152
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(84, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(36, 30)
        Me.btnNext.TabIndex = 153
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Image = CType(resources.GetObject("btnLast.Image"), System.Drawing.Image)
        Me.btnLast.Location = New System.Drawing.Point(120, 12)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(36, 30)
        Me.btnLast.TabIndex = 154
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Image = CType(resources.GetObject("btnFirst.Image"), System.Drawing.Image)
        Me.btnFirst.Location = New System.Drawing.Point(12, 12)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(36, 30)
        Me.btnFirst.TabIndex = 151
        Me.btnFirst.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 115)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 20
        Me.DataGridView1.RowTemplate.ReadOnly = True
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(694, 237)
        Me.DataGridView1.TabIndex = 169
        '
        'TabDigital
        '
        Me.TabDigital.BackColor = System.Drawing.Color.Azure
        Me.TabDigital.Controls.Add(Me.SSTabDigital)
        Me.TabDigital.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDigital.Location = New System.Drawing.Point(4, 24)
        Me.TabDigital.Name = "TabDigital"
        Me.TabDigital.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDigital.Size = New System.Drawing.Size(1074, 495)
        Me.TabDigital.TabIndex = 0
        Me.TabDigital.Text = "Digital"
        '
        'SSTabDigital
        '
        Me.SSTabDigital.Controls.Add(Me.TabIO)
        Me.SSTabDigital.Controls.Add(Me.TabFlag)
        Me.SSTabDigital.Controls.Add(Me.TabMisc)
        Me.SSTabDigital.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabDigital.Location = New System.Drawing.Point(6, 6)
        Me.SSTabDigital.Name = "SSTabDigital"
        Me.SSTabDigital.SelectedIndex = 0
        Me.SSTabDigital.Size = New System.Drawing.Size(969, 487)
        Me.SSTabDigital.TabIndex = 0
        '
        'TabIO
        '
        Me.TabIO.BackColor = System.Drawing.SystemColors.Control
        Me.TabIO.Controls.Add(Me.lblDisplayDIO)
        Me.TabIO.Controls.Add(Me.cboDisplayDIO)
        Me.TabIO.Controls.Add(Me.lblSCateDIO)
        Me.TabIO.Controls.Add(Me.cboSCateDIO)
        Me.TabIO.Controls.Add(Me.lblMCateDIO)
        Me.TabIO.Controls.Add(Me.cboMCateDIO)
        Me.TabIO.Controls.Add(Me.optOutputForceOn)
        Me.TabIO.Controls.Add(Me.optInputForceOff)
        Me.TabIO.Controls.Add(Me.optOutputForceOff)
        Me.TabIO.Controls.Add(Me.optInputForceOn)
        Me.TabIO.Controls.Add(Me.optOutput)
        Me.TabIO.Controls.Add(Me.optInput)
        Me.TabIO.Controls.Add(Me.GridDigitalDisplay)
        Me.TabIO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabIO.Location = New System.Drawing.Point(4, 24)
        Me.TabIO.Name = "TabIO"
        Me.TabIO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabIO.Size = New System.Drawing.Size(961, 459)
        Me.TabIO.TabIndex = 0
        Me.TabIO.Text = "I/O"
        '
        'lblDisplayDIO
        '
        Me.lblDisplayDIO.ForeColor = System.Drawing.Color.Brown
        Me.lblDisplayDIO.Location = New System.Drawing.Point(716, 14)
        Me.lblDisplayDIO.Name = "lblDisplayDIO"
        Me.lblDisplayDIO.Size = New System.Drawing.Size(48, 15)
        Me.lblDisplayDIO.TabIndex = 188
        Me.lblDisplayDIO.Text = "Display"
        Me.lblDisplayDIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisplayDIO
        '
        Me.cboDisplayDIO.ForeColor = System.Drawing.Color.Brown
        Me.cboDisplayDIO.FormattingEnabled = True
        Me.cboDisplayDIO.Items.AddRange(New Object() {"Tag", "Alias"})
        Me.cboDisplayDIO.Location = New System.Drawing.Point(766, 10)
        Me.cboDisplayDIO.Name = "cboDisplayDIO"
        Me.cboDisplayDIO.Size = New System.Drawing.Size(76, 23)
        Me.cboDisplayDIO.TabIndex = 187
        Me.cboDisplayDIO.Tag = "ByPass"
        Me.cboDisplayDIO.Text = "Tag"
        '
        'lblSCateDIO
        '
        Me.lblSCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateDIO.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateDIO.Name = "lblSCateDIO"
        Me.lblSCateDIO.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateDIO.TabIndex = 186
        Me.lblSCateDIO.Text = "Secondary Category"
        Me.lblSCateDIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateDIO
        '
        Me.cboSCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateDIO.FormattingEnabled = True
        Me.cboSCateDIO.Location = New System.Drawing.Point(472, 10)
        Me.cboSCateDIO.Name = "cboSCateDIO"
        Me.cboSCateDIO.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateDIO.TabIndex = 184
        Me.cboSCateDIO.Tag = "ByPass"
        '
        'lblMCateDIO
        '
        Me.lblMCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateDIO.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateDIO.Name = "lblMCateDIO"
        Me.lblMCateDIO.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateDIO.TabIndex = 185
        Me.lblMCateDIO.Text = "Primary Category"
        Me.lblMCateDIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateDIO
        '
        Me.cboMCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateDIO.FormattingEnabled = True
        Me.cboMCateDIO.Location = New System.Drawing.Point(109, 10)
        Me.cboMCateDIO.Name = "cboMCateDIO"
        Me.cboMCateDIO.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateDIO.TabIndex = 183
        Me.cboMCateDIO.Tag = "ByPass"
        '
        'optOutputForceOn
        '
        Me.optOutputForceOn.AutoSize = True
        Me.optOutputForceOn.Location = New System.Drawing.Point(400, 40)
        Me.optOutputForceOn.Name = "optOutputForceOn"
        Me.optOutputForceOn.Size = New System.Drawing.Size(114, 19)
        Me.optOutputForceOn.TabIndex = 6
        Me.optOutputForceOn.Text = "Output Force On"
        Me.optOutputForceOn.UseVisualStyleBackColor = True
        Me.optOutputForceOn.Visible = False
        '
        'optInputForceOff
        '
        Me.optInputForceOff.AutoSize = True
        Me.optInputForceOff.Location = New System.Drawing.Point(278, 40)
        Me.optInputForceOff.Name = "optInputForceOff"
        Me.optInputForceOff.Size = New System.Drawing.Size(104, 19)
        Me.optInputForceOff.TabIndex = 5
        Me.optInputForceOff.Text = "Input Force Off"
        Me.optInputForceOff.UseVisualStyleBackColor = True
        Me.optInputForceOff.Visible = False
        '
        'optOutputForceOff
        '
        Me.optOutputForceOff.AutoSize = True
        Me.optOutputForceOff.Location = New System.Drawing.Point(532, 40)
        Me.optOutputForceOff.Name = "optOutputForceOff"
        Me.optOutputForceOff.Size = New System.Drawing.Size(113, 19)
        Me.optOutputForceOff.TabIndex = 4
        Me.optOutputForceOff.Text = "Output Force Off"
        Me.optOutputForceOff.UseVisualStyleBackColor = True
        Me.optOutputForceOff.Visible = False
        '
        'optInputForceOn
        '
        Me.optInputForceOn.AutoSize = True
        Me.optInputForceOn.Location = New System.Drawing.Point(155, 40)
        Me.optInputForceOn.Name = "optInputForceOn"
        Me.optInputForceOn.Size = New System.Drawing.Size(105, 19)
        Me.optInputForceOn.TabIndex = 3
        Me.optInputForceOn.Text = "Input Force On"
        Me.optInputForceOn.UseVisualStyleBackColor = True
        Me.optInputForceOn.Visible = False
        '
        'optOutput
        '
        Me.optOutput.Location = New System.Drawing.Point(76, 40)
        Me.optOutput.Name = "optOutput"
        Me.optOutput.Size = New System.Drawing.Size(61, 19)
        Me.optOutput.TabIndex = 2
        Me.optOutput.Text = "Output"
        Me.optOutput.UseVisualStyleBackColor = True
        '
        'optInput
        '
        Me.optInput.Checked = True
        Me.optInput.Location = New System.Drawing.Point(6, 40)
        Me.optInput.Name = "optInput"
        Me.optInput.Size = New System.Drawing.Size(52, 19)
        Me.optInput.TabIndex = 1
        Me.optInput.TabStop = True
        Me.optInput.Text = "Input"
        Me.optInput.UseVisualStyleBackColor = True
        '
        'GridDigitalDisplay
        '
        Me.GridDigitalDisplay.AllowUserToAddRows = False
        Me.GridDigitalDisplay.AllowUserToDeleteRows = False
        Me.GridDigitalDisplay.AllowUserToResizeRows = False
        Me.GridDigitalDisplay.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDigitalDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDigitalDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDigitalDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C0, Me.C1, Me.C2, Me.C3, Me.C4, Me.C5, Me.C6, Me.C7, Me.C8, Me.C9, Me.C10, Me.C11, Me.C12, Me.C13, Me.C14, Me.C15, Me.C16})
        Me.GridDigitalDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridDigitalDisplay.MultiSelect = False
        Me.GridDigitalDisplay.Name = "GridDigitalDisplay"
        Me.GridDigitalDisplay.ReadOnly = True
        Me.GridDigitalDisplay.RowHeadersVisible = False
        Me.GridDigitalDisplay.RowTemplate.Height = 20
        Me.GridDigitalDisplay.Size = New System.Drawing.Size(853, 379)
        Me.GridDigitalDisplay.TabIndex = 0
        '
        'C0
        '
        Me.C0.HeaderText = "Module"
        Me.C0.Name = "C0"
        Me.C0.ReadOnly = True
        Me.C0.Width = 70
        '
        'C1
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        Me.C1.DefaultCellStyle = DataGridViewCellStyle2
        Me.C1.HeaderText = "Tag"
        Me.C1.Name = "C1"
        Me.C1.ReadOnly = True
        Me.C1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C1.Width = 73
        '
        'C2
        '
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.C2.DefaultCellStyle = DataGridViewCellStyle3
        Me.C2.HeaderText = "Value"
        Me.C2.Name = "C2"
        Me.C2.ReadOnly = True
        Me.C2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C2.Width = 43
        '
        'C3
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Azure
        Me.C3.DefaultCellStyle = DataGridViewCellStyle4
        Me.C3.HeaderText = "Tag"
        Me.C3.Name = "C3"
        Me.C3.ReadOnly = True
        Me.C3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C3.Width = 73
        '
        'C4
        '
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.C4.DefaultCellStyle = DataGridViewCellStyle5
        Me.C4.HeaderText = "Value"
        Me.C4.Name = "C4"
        Me.C4.ReadOnly = True
        Me.C4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C4.Width = 43
        '
        'C5
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        Me.C5.DefaultCellStyle = DataGridViewCellStyle6
        Me.C5.HeaderText = "Tag"
        Me.C5.Name = "C5"
        Me.C5.ReadOnly = True
        Me.C5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C5.Width = 72
        '
        'C6
        '
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.C6.DefaultCellStyle = DataGridViewCellStyle7
        Me.C6.HeaderText = "Value"
        Me.C6.Name = "C6"
        Me.C6.ReadOnly = True
        Me.C6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C6.Width = 43
        '
        'C7
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Azure
        Me.C7.DefaultCellStyle = DataGridViewCellStyle8
        Me.C7.HeaderText = "Tag"
        Me.C7.Name = "C7"
        Me.C7.ReadOnly = True
        Me.C7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C7.Width = 72
        '
        'C8
        '
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.C8.DefaultCellStyle = DataGridViewCellStyle9
        Me.C8.HeaderText = "Value"
        Me.C8.Name = "C8"
        Me.C8.ReadOnly = True
        Me.C8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C8.Width = 43
        '
        'C9
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Azure
        Me.C9.DefaultCellStyle = DataGridViewCellStyle10
        Me.C9.HeaderText = "Tag"
        Me.C9.Name = "C9"
        Me.C9.ReadOnly = True
        Me.C9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C9.Width = 72
        '
        'C10
        '
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        Me.C10.DefaultCellStyle = DataGridViewCellStyle11
        Me.C10.HeaderText = "Value"
        Me.C10.Name = "C10"
        Me.C10.ReadOnly = True
        Me.C10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C10.Width = 43
        '
        'C11
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Azure
        Me.C11.DefaultCellStyle = DataGridViewCellStyle12
        Me.C11.HeaderText = "Tag"
        Me.C11.Name = "C11"
        Me.C11.ReadOnly = True
        Me.C11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C11.Width = 72
        '
        'C12
        '
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.C12.DefaultCellStyle = DataGridViewCellStyle13
        Me.C12.HeaderText = "Value"
        Me.C12.Name = "C12"
        Me.C12.ReadOnly = True
        Me.C12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C12.Width = 43
        '
        'C13
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Azure
        Me.C13.DefaultCellStyle = DataGridViewCellStyle14
        Me.C13.HeaderText = "Tag"
        Me.C13.Name = "C13"
        Me.C13.ReadOnly = True
        Me.C13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C13.Width = 72
        '
        'C14
        '
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.C14.DefaultCellStyle = DataGridViewCellStyle15
        Me.C14.HeaderText = "Value"
        Me.C14.Name = "C14"
        Me.C14.ReadOnly = True
        Me.C14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C14.Width = 43
        '
        'C15
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Azure
        Me.C15.DefaultCellStyle = DataGridViewCellStyle16
        Me.C15.HeaderText = "Tag"
        Me.C15.Name = "C15"
        Me.C15.ReadOnly = True
        Me.C15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C15.Width = 72
        '
        'C16
        '
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Blue
        Me.C16.DefaultCellStyle = DataGridViewCellStyle17
        Me.C16.HeaderText = "Value"
        Me.C16.Name = "C16"
        Me.C16.ReadOnly = True
        Me.C16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C16.Width = 43
        '
        'TabFlag
        '
        Me.TabFlag.BackColor = System.Drawing.SystemColors.Control
        Me.TabFlag.Controls.Add(Me.lblDisplayDFlag)
        Me.TabFlag.Controls.Add(Me.cboDisplayDFlag)
        Me.TabFlag.Controls.Add(Me.lblSCateDFlag)
        Me.TabFlag.Controls.Add(Me.cboSCateDFlag)
        Me.TabFlag.Controls.Add(Me.lblMCateDFlag)
        Me.TabFlag.Controls.Add(Me.cboMCateDFlag)
        Me.TabFlag.Controls.Add(Me.GridDigitalFlagDisplay)
        Me.TabFlag.Controls.Add(Me.optFlagBottom)
        Me.TabFlag.Controls.Add(Me.optFlagTop)
        Me.TabFlag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabFlag.Location = New System.Drawing.Point(4, 24)
        Me.TabFlag.Name = "TabFlag"
        Me.TabFlag.Size = New System.Drawing.Size(961, 459)
        Me.TabFlag.TabIndex = 2
        Me.TabFlag.Text = "Flag"
        '
        'lblDisplayDFlag
        '
        Me.lblDisplayDFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblDisplayDFlag.Location = New System.Drawing.Point(716, 14)
        Me.lblDisplayDFlag.Name = "lblDisplayDFlag"
        Me.lblDisplayDFlag.Size = New System.Drawing.Size(48, 15)
        Me.lblDisplayDFlag.TabIndex = 192
        Me.lblDisplayDFlag.Text = "Display"
        Me.lblDisplayDFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisplayDFlag
        '
        Me.cboDisplayDFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboDisplayDFlag.FormattingEnabled = True
        Me.cboDisplayDFlag.Items.AddRange(New Object() {"Tag", "Alias"})
        Me.cboDisplayDFlag.Location = New System.Drawing.Point(766, 10)
        Me.cboDisplayDFlag.Name = "cboDisplayDFlag"
        Me.cboDisplayDFlag.Size = New System.Drawing.Size(76, 23)
        Me.cboDisplayDFlag.TabIndex = 191
        Me.cboDisplayDFlag.Tag = "ByPass"
        Me.cboDisplayDFlag.Text = "Tag"
        '
        'lblSCateDFlag
        '
        Me.lblSCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateDFlag.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateDFlag.Name = "lblSCateDFlag"
        Me.lblSCateDFlag.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateDFlag.TabIndex = 190
        Me.lblSCateDFlag.Text = "Secondary Category"
        Me.lblSCateDFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateDFlag
        '
        Me.cboSCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateDFlag.FormattingEnabled = True
        Me.cboSCateDFlag.Location = New System.Drawing.Point(472, 10)
        Me.cboSCateDFlag.Name = "cboSCateDFlag"
        Me.cboSCateDFlag.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateDFlag.TabIndex = 188
        Me.cboSCateDFlag.Tag = "ByPass"
        '
        'lblMCateDFlag
        '
        Me.lblMCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateDFlag.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateDFlag.Name = "lblMCateDFlag"
        Me.lblMCateDFlag.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateDFlag.TabIndex = 189
        Me.lblMCateDFlag.Text = "Primary Category"
        Me.lblMCateDFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateDFlag
        '
        Me.cboMCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateDFlag.FormattingEnabled = True
        Me.cboMCateDFlag.Location = New System.Drawing.Point(109, 10)
        Me.cboMCateDFlag.Name = "cboMCateDFlag"
        Me.cboMCateDFlag.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateDFlag.TabIndex = 187
        Me.cboMCateDFlag.Tag = "ByPass"
        '
        'GridDigitalFlagDisplay
        '
        Me.GridDigitalFlagDisplay.AllowUserToAddRows = False
        Me.GridDigitalFlagDisplay.AllowUserToDeleteRows = False
        Me.GridDigitalFlagDisplay.AllowUserToResizeRows = False
        Me.GridDigitalFlagDisplay.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDigitalFlagDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.GridDigitalFlagDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDigitalFlagDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.GridDigitalFlagDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridDigitalFlagDisplay.MultiSelect = False
        Me.GridDigitalFlagDisplay.Name = "GridDigitalFlagDisplay"
        Me.GridDigitalFlagDisplay.ReadOnly = True
        Me.GridDigitalFlagDisplay.RowHeadersVisible = False
        Me.GridDigitalFlagDisplay.RowTemplate.Height = 20
        Me.GridDigitalFlagDisplay.Size = New System.Drawing.Size(853, 379)
        Me.GridDigitalFlagDisplay.TabIndex = 6
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 43
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 73
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn4.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 43
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 72
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn6.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 43
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn7.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 72
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn8.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 43
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 72
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn10.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 43
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 72
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn12.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 43
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn13.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 72
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn14.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 43
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn15.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 72
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn16.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 43
        '
        'optFlagBottom
        '
        Me.optFlagBottom.AutoSize = True
        Me.optFlagBottom.Location = New System.Drawing.Point(107, 40)
        Me.optFlagBottom.Name = "optFlagBottom"
        Me.optFlagBottom.Size = New System.Drawing.Size(97, 19)
        Me.optFlagBottom.TabIndex = 5
        Me.optFlagBottom.Text = "M256 ~ M511"
        Me.optFlagBottom.UseVisualStyleBackColor = True
        '
        'optFlagTop
        '
        Me.optFlagTop.AutoSize = True
        Me.optFlagTop.Checked = True
        Me.optFlagTop.Location = New System.Drawing.Point(6, 40)
        Me.optFlagTop.Name = "optFlagTop"
        Me.optFlagTop.Size = New System.Drawing.Size(84, 19)
        Me.optFlagTop.TabIndex = 4
        Me.optFlagTop.TabStop = True
        Me.optFlagTop.Text = "M0 ~ M255"
        Me.optFlagTop.UseVisualStyleBackColor = True
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.GridShiftRegister)
        Me.TabMisc.Controls.Add(Me.Label12)
        Me.TabMisc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabMisc.Location = New System.Drawing.Point(4, 24)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMisc.Size = New System.Drawing.Size(961, 459)
        Me.TabMisc.TabIndex = 1
        Me.TabMisc.Text = "Misc"
        '
        'GridShiftRegister
        '
        Me.GridShiftRegister.AllowUserToAddRows = False
        Me.GridShiftRegister.AllowUserToDeleteRows = False
        Me.GridShiftRegister.AllowUserToResizeColumns = False
        Me.GridShiftRegister.AllowUserToResizeRows = False
        Me.GridShiftRegister.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridShiftRegister.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.GridShiftRegister.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridShiftRegister.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.GridShiftRegister.Location = New System.Drawing.Point(82, 54)
        Me.GridShiftRegister.MultiSelect = False
        Me.GridShiftRegister.Name = "GridShiftRegister"
        Me.GridShiftRegister.ReadOnly = True
        Me.GridShiftRegister.RowHeadersVisible = False
        Me.GridShiftRegister.RowTemplate.Height = 20
        Me.GridShiftRegister.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridShiftRegister.Size = New System.Drawing.Size(354, 103)
        Me.GridShiftRegister.TabIndex = 10
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridViewTextBoxColumn17.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 38
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridViewTextBoxColumn18.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 50
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridViewTextBoxColumn19.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 38
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle39
        Me.DataGridViewTextBoxColumn20.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle40
        Me.DataGridViewTextBoxColumn21.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 38
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle41
        Me.DataGridViewTextBoxColumn22.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 50
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle42
        Me.DataGridViewTextBoxColumn23.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 38
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle43
        Me.DataGridViewTextBoxColumn24.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 50
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(82, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 15)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Shift Registers"
        '
        'TabAnalog
        '
        Me.TabAnalog.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabAnalog.Controls.Add(Me.SSTabAnalog)
        Me.TabAnalog.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalog.Name = "TabAnalog"
        Me.TabAnalog.Size = New System.Drawing.Size(1074, 495)
        Me.TabAnalog.TabIndex = 2
        Me.TabAnalog.Text = "Analog"
        '
        'SSTabAnalog
        '
        Me.SSTabAnalog.Controls.Add(Me.TabAnalogIO)
    End Sub

End Class
