Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.grpMainClass.Controls.Add(Me.btnLast1)
        Me.grpMainClass.Controls.Add(Me.btnFirst1)
        Me.grpMainClass.Controls.Add(Me.lblMainStatus)
        Me.grpMainClass.Controls.Add(Me.lblMainRecord)
        Me.grpMainClass.Controls.Add(Me.GridCategoryMain)
        Me.grpMainClass.Controls.Add(Me.btnRollBack1)
        Me.grpMainClass.Controls.Add(Me.btnAdd1)
        Me.grpMainClass.Controls.Add(Me.btnUpdate1)
        Me.grpMainClass.Controls.Add(Me.btnDel1)
        Me.grpMainClass.Controls.Add(Me.btnCommit1)
        Me.grpMainClass.Controls.Add(Me.btnQuery1)
        Me.grpMainClass.Location = New System.Drawing.Point(6, 6)
        Me.grpMainClass.Name = "grpMainClass"
        Me.grpMainClass.Size = New System.Drawing.Size(872, 184)
        Me.grpMainClass.TabIndex = 23
        Me.grpMainClass.TabStop = False
        Me.grpMainClass.Text = " Primary Category "
        '
        'lblNotes3
        '
        Me.lblNotes3.AutoSize = True
        Me.lblNotes3.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes3.Location = New System.Drawing.Point(343, 147)
        Me.lblNotes3.Name = "lblNotes3"
        Me.lblNotes3.Size = New System.Drawing.Size(112, 15)
        Me.lblNotes3.TabIndex = 110
        Me.lblNotes3.Text = "3. Realtime Trends"
        '
        'lblNotes2
        '
        Me.lblNotes2.AutoSize = True
        Me.lblNotes2.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes2.Location = New System.Drawing.Point(343, 128)
        Me.lblNotes2.Name = "lblNotes2"
        Me.lblNotes2.Size = New System.Drawing.Size(114, 15)
        Me.lblNotes2.TabIndex = 109
        Me.lblNotes2.Text = "2. Historical Trends"
        '
        'lblNotes1
        '
        Me.lblNotes1.AutoSize = True
        Me.lblNotes1.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes1.Location = New System.Drawing.Point(343, 109)
        Me.lblNotes1.Name = "lblNotes1"
        Me.lblNotes1.Size = New System.Drawing.Size(117, 15)
        Me.lblNotes1.TabIndex = 108
        Me.lblNotes1.Text = "1. Tag Configuration"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes.Location = New System.Drawing.Point(343, 90)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(470, 15)
        Me.lblNotes.TabIndex = 107
        Me.lblNotes.Tag = ""
        Me.lblNotes.Text = "Users can import the following settings from an ARController_53YYYYMMDD.mdb file"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(300, 90)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(36, 30)
        Me.btnImport.TabIndex = 106
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'MDesc
        '
        Me.MDesc.Location = New System.Drawing.Point(84, 57)
        Me.MDesc.MaxLength = 100
        Me.MDesc.Name = "MDesc"
        Me.MDesc.Size = New System.Drawing.Size(500, 21)
        Me.MDesc.TabIndex = 11
        Me.MDesc.Tag = ""
        '
        'MainID
        '
        Me.MainID.Location = New System.Drawing.Point(484, 25)
        Me.MainID.MaxLength = 2
        Me.MainID.Name = "MainID"
        Me.MainID.Size = New System.Drawing.Size(46, 21)
        Me.MainID.TabIndex = 10
        Me.MainID.Tag = "Key"
        Me.MainID.Visible = False
        '
        'lblAlarmMDescChi
        '
        Me.lblAlarmMDescChi.Location = New System.Drawing.Point(12, 60)
        Me.lblAlarmMDescChi.Name = "lblAlarmMDescChi"
        Me.lblAlarmMDescChi.Size = New System.Drawing.Size(70, 15)
        Me.lblAlarmMDescChi.TabIndex = 105
        Me.lblAlarmMDescChi.Text = "Description"
        Me.lblAlarmMDescChi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMainID
        '
        Me.lblMainID.Location = New System.Drawing.Point(418, 28)
        Me.lblMainID.Name = "lblMainID"
        Me.lblMainID.Size = New System.Drawing.Size(64, 15)
        Me.lblMainID.TabIndex = 104
        Me.lblMainID.Text = "Primary ID"
        Me.lblMainID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMainID.Visible = False
        '
        'lblMainStatus
        '
        Me.lblMainStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblMainStatus.Location = New System.Drawing.Point(140, 160)
        Me.lblMainStatus.Name = "lblMainStatus"
        Me.lblMainStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblMainStatus.TabIndex = 28
        Me.lblMainStatus.Text = "Status :"
        Me.lblMainStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMainRecord
        '
        Me.lblMainRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblMainRecord.Location = New System.Drawing.Point(14, 160)
        Me.lblMainRecord.Name = "lblMainRecord"
        Me.lblMainRecord.Size = New System.Drawing.Size(110, 15)
        Me.lblMainRecord.TabIndex = 27
        Me.lblMainRecord.Text = "Record :"
        Me.lblMainRecord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCategoryMain
        '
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
        Me.Tags.Location = New System.Drawing.Point(48, 82)
        Me.Tags.MaxLength = 6
        Me.Tags.Name = "Tags"
        Me.Tags.Size = New System.Drawing.Size(72, 21)
        Me.Tags.TabIndex = 164
        Me.Tags.Tag = "Key"
        '
        'lblTag
        '
        Me.lblTag.Location = New System.Drawing.Point(9, 85)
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
        Me.ToolTip1.SetToolTip(Me.btnPrevious, "Previous")
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(84, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(36, 30)
        Me.btnNext.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.btnNext, "Next")
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnLast
        '
        Me.btnLast.Image = CType(resources.GetObject("btnLast.Image"), System.Drawing.Image)
        Me.btnLast.Location = New System.Drawing.Point(120, 12)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(36, 30)
        Me.btnLast.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.btnLast, "Last")
        Me.btnLast.UseVisualStyleBackColor = True
        '
        'btnFirst
        '
        Me.btnFirst.Image = CType(resources.GetObject("btnFirst.Image"), System.Drawing.Image)
        Me.btnFirst.Location = New System.Drawing.Point(12, 12)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(36, 30)
        Me.btnFirst.TabIndex = 151
        Me.ToolTip1.SetToolTip(Me.btnFirst, "First")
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
        Me.TabDigital.Size = New System.Drawing.Size(1152, 495)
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
        Me.lblDisplayDIO.TabIndex = 194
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
        Me.cboDisplayDIO.TabIndex = 193
        Me.cboDisplayDIO.Tag = "ByPass"
        Me.cboDisplayDIO.Text = "Tag"
        '
        'lblSCateDIO
        '
        Me.lblSCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateDIO.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateDIO.Name = "lblSCateDIO"
        Me.lblSCateDIO.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateDIO.TabIndex = 192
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
        Me.cboSCateDIO.TabIndex = 190
        Me.cboSCateDIO.Tag = "ByPass"
        '
        'lblMCateDIO
        '
        Me.lblMCateDIO.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateDIO.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateDIO.Name = "lblMCateDIO"
        Me.lblMCateDIO.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateDIO.TabIndex = 191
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
        Me.cboMCateDIO.TabIndex = 189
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
        Me.GridDigitalDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DisplayColumn0, Me.DisplayColumn1, Me.DisplayColumn2, Me.DisplayColumn3, Me.DisplayColumn4, Me.DisplayColumn5, Me.DisplayColumn6, Me.DisplayColumn7, Me.DisplayColumn8, Me.DisplayColumn9, Me.DisplayColumn10, Me.DisplayColumn11, Me.DisplayColumn12, Me.DisplayColumn13, Me.DisplayColumn14, Me.DisplayColumn15, Me.DisplayColumn16})
        Me.GridDigitalDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridDigitalDisplay.MultiSelect = False
        Me.GridDigitalDisplay.Name = "GridDigitalDisplay"
        Me.GridDigitalDisplay.ReadOnly = True
        Me.GridDigitalDisplay.RowHeadersVisible = False
        Me.GridDigitalDisplay.RowTemplate.Height = 20
        Me.GridDigitalDisplay.Size = New System.Drawing.Size(853, 379)
        Me.GridDigitalDisplay.TabIndex = 0
        '
        'DisplayColumn0
        '
        Me.DisplayColumn0.HeaderText = "Module"
        Me.DisplayColumn0.Name = "C0"
        Me.DisplayColumn0.ReadOnly = True
        Me.DisplayColumn0.Width = 70
        '
        'DisplayColumn1
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DisplayColumn1.HeaderText = "Tag"
        Me.DisplayColumn1.Name = "C1"
        Me.DisplayColumn1.ReadOnly = True
        Me.DisplayColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn1.Width = 73
        '
        'DisplayColumn2
        '
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn2.DefaultCellStyle = DataGridViewCellStyle5
        Me.DisplayColumn2.HeaderText = "Value"
        Me.DisplayColumn2.Name = "C2"
        Me.DisplayColumn2.ReadOnly = True
        Me.DisplayColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn2.Width = 43
        '
        'DisplayColumn3
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.DisplayColumn3.HeaderText = "Tag"
        Me.DisplayColumn3.Name = "C3"
        Me.DisplayColumn3.ReadOnly = True
        Me.DisplayColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn3.Width = 73
        '
        'DisplayColumn4
        '
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn4.DefaultCellStyle = DataGridViewCellStyle7
        Me.DisplayColumn4.HeaderText = "Value"
        Me.DisplayColumn4.Name = "C4"
        Me.DisplayColumn4.ReadOnly = True
        Me.DisplayColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn4.Width = 43
        '
        'DisplayColumn5
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn5.DefaultCellStyle = DataGridViewCellStyle8
        Me.DisplayColumn5.HeaderText = "Tag"
        Me.DisplayColumn5.Name = "C5"
        Me.DisplayColumn5.ReadOnly = True
        Me.DisplayColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn5.Width = 72
        '
        'DisplayColumn6
        '
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn6.DefaultCellStyle = DataGridViewCellStyle9
        Me.DisplayColumn6.HeaderText = "Value"
        Me.DisplayColumn6.Name = "C6"
        Me.DisplayColumn6.ReadOnly = True
        Me.DisplayColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn6.Width = 43
        '
        'DisplayColumn7
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn7.DefaultCellStyle = DataGridViewCellStyle10
        Me.DisplayColumn7.HeaderText = "Tag"
        Me.DisplayColumn7.Name = "C7"
        Me.DisplayColumn7.ReadOnly = True
        Me.DisplayColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn7.Width = 72
        '
        'DisplayColumn8
        '
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DisplayColumn8.HeaderText = "Value"
        Me.DisplayColumn8.Name = "C8"
        Me.DisplayColumn8.ReadOnly = True
        Me.DisplayColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn8.Width = 43
        '
        'DisplayColumn9
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn9.DefaultCellStyle = DataGridViewCellStyle12
        Me.DisplayColumn9.HeaderText = "Tag"
        Me.DisplayColumn9.Name = "C9"
        Me.DisplayColumn9.ReadOnly = True
        Me.DisplayColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn9.Width = 72
        '
        'DisplayColumn10
        '
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn10.DefaultCellStyle = DataGridViewCellStyle3
        Me.DisplayColumn10.HeaderText = "Value"
        Me.DisplayColumn10.Name = "C10"
        Me.DisplayColumn10.ReadOnly = True
        Me.DisplayColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn10.Width = 43
        '
        'DisplayColumn11
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn11.DefaultCellStyle = DataGridViewCellStyle4
        Me.DisplayColumn11.HeaderText = "Tag"
        Me.DisplayColumn11.Name = "C11"
        Me.DisplayColumn11.ReadOnly = True
        Me.DisplayColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn11.Width = 72
        '
        'DisplayColumn12
        '
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn12.DefaultCellStyle = DataGridViewCellStyle13
        Me.DisplayColumn12.HeaderText = "Value"
        Me.DisplayColumn12.Name = "C12"
        Me.DisplayColumn12.ReadOnly = True
        Me.DisplayColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn12.Width = 43
        '
        'DisplayColumn13
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn13.DefaultCellStyle = DataGridViewCellStyle14
        Me.DisplayColumn13.HeaderText = "Tag"
        Me.DisplayColumn13.Name = "C13"
        Me.DisplayColumn13.ReadOnly = True
        Me.DisplayColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn13.Width = 72
        '
        'DisplayColumn14
        '
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn14.DefaultCellStyle = DataGridViewCellStyle15
        Me.DisplayColumn14.HeaderText = "Value"
        Me.DisplayColumn14.Name = "C14"
        Me.DisplayColumn14.ReadOnly = True
        Me.DisplayColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn14.Width = 43
        '
        'DisplayColumn15
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Azure
        Me.DisplayColumn15.DefaultCellStyle = DataGridViewCellStyle16
        Me.DisplayColumn15.HeaderText = "Tag"
        Me.DisplayColumn15.Name = "C15"
        Me.DisplayColumn15.ReadOnly = True
        Me.DisplayColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn15.Width = 72
        '
        'DisplayColumn16
        '
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Blue
        Me.DisplayColumn16.DefaultCellStyle = DataGridViewCellStyle17
        Me.DisplayColumn16.HeaderText = "Value"
        Me.DisplayColumn16.Name = "C16"
        Me.DisplayColumn16.ReadOnly = True
        Me.DisplayColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DisplayColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DisplayColumn16.Width = 43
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
        Me.TabFlag.Controls.Add(Me.optFlagRM)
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
        Me.lblDisplayDFlag.TabIndex = 199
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
        Me.cboDisplayDFlag.TabIndex = 198
        Me.cboDisplayDFlag.Tag = "ByPass"
        Me.cboDisplayDFlag.Text = "Tag"
        '
        'lblSCateDFlag
        '
        Me.lblSCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateDFlag.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateDFlag.Name = "lblSCateDFlag"
        Me.lblSCateDFlag.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateDFlag.TabIndex = 197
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
        Me.cboSCateDFlag.TabIndex = 195
        Me.cboSCateDFlag.Tag = "ByPass"
        '
        'lblMCateDFlag
        '
        Me.lblMCateDFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateDFlag.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateDFlag.Name = "lblMCateDFlag"
        Me.lblMCateDFlag.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateDFlag.TabIndex = 196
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
        Me.cboMCateDFlag.TabIndex = 194
        Me.cboMCateDFlag.Tag = "ByPass"
        '
        'optFlagRM
        '
        Me.optFlagRM.AutoSize = True
        Me.optFlagRM.Location = New System.Drawing.Point(221, 40)
        Me.optFlagRM.Name = "optFlagRM"
        Me.optFlagRM.Size = New System.Drawing.Size(102, 19)
        Me.optFlagRM.TabIndex = 193
        Me.optFlagRM.Text = "RM0 ~ RM255"
        Me.optFlagRM.UseVisualStyleBackColor = True
        '
        'GridDigitalFlagDisplay
        '
        Me.GridDigitalFlagDisplay.AllowUserToAddRows = False
        Me.GridDigitalFlagDisplay.AllowUserToDeleteRows = False
        Me.GridDigitalFlagDisplay.AllowUserToResizeRows = False
        Me.GridDigitalFlagDisplay.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDigitalFlagDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle31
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
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn1.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 43
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn3.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 73
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn4.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 43
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn5.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 72
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn6.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 43
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn7.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 72
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn8.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 43
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn9.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 72
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn10.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 43
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn11.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 72
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn12.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 43
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn13.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 72
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn14.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 43
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn15.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 72
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle35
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
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridShiftRegister.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.GridShiftRegister.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    End Sub

End Class
