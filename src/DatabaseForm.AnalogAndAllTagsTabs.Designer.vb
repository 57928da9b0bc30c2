Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'lblDisplayAIO
        '
        Me.lblDisplayAIO.Location = New System.Drawing.Point(716, 14)
        Me.lblDisplayAIO.Name = "lblDisplayAIO"
        Me.lblDisplayAIO.Size = New System.Drawing.Size(48, 15)
        Me.lblDisplayAIO.TabIndex = 194
        Me.lblDisplayAIO.Text = "Display"
        Me.lblDisplayAIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisplayAIO
        '
        Me.cboDisplayAIO.ForeColor = System.Drawing.Color.Brown
        Me.cboDisplayAIO.FormattingEnabled = True
        Me.cboDisplayAIO.Items.AddRange(New Object() {"Tag", "Alias"})
        Me.cboDisplayAIO.Location = New System.Drawing.Point(766, 10)
        Me.cboDisplayAIO.Name = "cboDisplayAIO"
        Me.cboDisplayAIO.Size = New System.Drawing.Size(76, 23)
        Me.cboDisplayAIO.TabIndex = 193
        Me.cboDisplayAIO.Tag = "ByPass"
        Me.cboDisplayAIO.Text = "Tag"
        '
        'lblSCateAIO
        '
        Me.lblSCateAIO.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateAIO.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateAIO.Name = "lblSCateAIO"
        Me.lblSCateAIO.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateAIO.TabIndex = 192
        Me.lblSCateAIO.Text = "Secondary Category"
        Me.lblSCateAIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateAIO
        '
        Me.cboSCateAIO.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateAIO.FormattingEnabled = True
        Me.cboSCateAIO.Location = New System.Drawing.Point(472, 10)
        Me.cboSCateAIO.Name = "cboSCateAIO"
        Me.cboSCateAIO.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateAIO.TabIndex = 190
        Me.cboSCateAIO.Tag = "ByPass"
        '
        'lblMCateAIO
        '
        Me.lblMCateAIO.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateAIO.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateAIO.Name = "lblMCateAIO"
        Me.lblMCateAIO.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateAIO.TabIndex = 191
        Me.lblMCateAIO.Text = "Primary Category"
        Me.lblMCateAIO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateAIO
        '
        Me.cboMCateAIO.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateAIO.FormattingEnabled = True
        Me.cboMCateAIO.Location = New System.Drawing.Point(109, 10)
        Me.cboMCateAIO.Name = "cboMCateAIO"
        Me.cboMCateAIO.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateAIO.TabIndex = 189
        Me.cboMCateAIO.Tag = "ByPass"
        '
        'lblFormat1
        '
        Me.lblFormat1.Location = New System.Drawing.Point(193, 42)
        Me.lblFormat1.Name = "lblFormat1"
        Me.lblFormat1.Size = New System.Drawing.Size(90, 15)
        Me.lblFormat1.TabIndex = 19
        Me.lblFormat1.Text = "Value Format"
        Me.lblFormat1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFormat1
        '
        Me.cboFormat1.FormattingEnabled = True
        Me.cboFormat1.Items.AddRange(New Object() {"Hex", "Dec"})
        Me.cboFormat1.Location = New System.Drawing.Point(285, 38)
        Me.cboFormat1.Name = "cboFormat1"
        Me.cboFormat1.Size = New System.Drawing.Size(54, 23)
        Me.cboFormat1.TabIndex = 18
        Me.cboFormat1.Text = "Dec"
        '
        'optAnalogOutput
        '
        Me.optAnalogOutput.AutoSize = True
        Me.optAnalogOutput.Location = New System.Drawing.Point(81, 40)
        Me.optAnalogOutput.Name = "optAnalogOutput"
        Me.optAnalogOutput.Size = New System.Drawing.Size(61, 19)
        Me.optAnalogOutput.TabIndex = 2
        Me.optAnalogOutput.Text = "Output"
        Me.optAnalogOutput.UseVisualStyleBackColor = True
        '
        'optAnalogInput
        '
        Me.optAnalogInput.AutoSize = True
        Me.optAnalogInput.Checked = True
        Me.optAnalogInput.Location = New System.Drawing.Point(6, 40)
        Me.optAnalogInput.Name = "optAnalogInput"
        Me.optAnalogInput.Size = New System.Drawing.Size(52, 19)
        Me.optAnalogInput.TabIndex = 1
        Me.optAnalogInput.TabStop = True
        Me.optAnalogInput.Text = "Input"
        Me.optAnalogInput.UseVisualStyleBackColor = True
        '
        'GridAnalogDisplay
        '
        Me.GridAnalogDisplay.AllowUserToAddRows = False
        Me.GridAnalogDisplay.AllowUserToDeleteRows = False
        Me.GridAnalogDisplay.AllowUserToResizeRows = False
        Me.GridAnalogDisplay.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAnalogDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnalogDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C00, Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.C06, Me.C07, Me.C08, Me.C09, Me.C0A, Me.C0B, Me.C0C, Me.C0D, Me.C0E, Me.C0F, Me.C0G, Me.C0H})
        Me.GridAnalogDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridAnalogDisplay.MultiSelect = False
        Me.GridAnalogDisplay.Name = "GridAnalogDisplay"
        Me.GridAnalogDisplay.ReadOnly = True
        Me.GridAnalogDisplay.RowHeadersVisible = False
        Me.GridAnalogDisplay.RowTemplate.Height = 20
        Me.GridAnalogDisplay.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.GridAnalogDisplay.Size = New System.Drawing.Size(853, 180)
        Me.GridAnalogDisplay.TabIndex = 0
        '
        'C00
        '
        Me.C00.HeaderText = "Module"
        Me.C00.Name = "C00"
        Me.C00.ReadOnly = True
        Me.C00.Width = 70
        '
        'C01
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C01.DefaultCellStyle = DataGridViewCellStyle2
        Me.C01.HeaderText = "Tag"
        Me.C01.Name = "C01"
        Me.C01.ReadOnly = True
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C01.Width = 67
        '
        'C02
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.C02.DefaultCellStyle = DataGridViewCellStyle3
        Me.C02.HeaderText = "Value"
        Me.C02.Name = "C02"
        Me.C02.ReadOnly = True
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C02.Width = 50
        '
        'C03
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C03.DefaultCellStyle = DataGridViewCellStyle4
        Me.C03.HeaderText = "Tag"
        Me.C03.Name = "C03"
        Me.C03.ReadOnly = True
        Me.C03.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C03.Width = 67
        '
        'C04
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.C04.DefaultCellStyle = DataGridViewCellStyle5
        Me.C04.HeaderText = "Value"
        Me.C04.Name = "C04"
        Me.C04.ReadOnly = True
        Me.C04.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C04.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C04.Width = 50
        '
        'C05
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C05.DefaultCellStyle = DataGridViewCellStyle6
        Me.C05.HeaderText = "Tag"
        Me.C05.Name = "C05"
        Me.C05.ReadOnly = True
        Me.C05.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C05.Width = 67
        '
        'C06
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.C06.DefaultCellStyle = DataGridViewCellStyle7
        Me.C06.HeaderText = "Value"
        Me.C06.Name = "C06"
        Me.C06.ReadOnly = True
        Me.C06.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C06.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C06.Width = 50
        '
        'C07
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C07.DefaultCellStyle = DataGridViewCellStyle8
        Me.C07.HeaderText = "Tag"
        Me.C07.Name = "C07"
        Me.C07.ReadOnly = True
        Me.C07.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C07.Width = 67
        '
        'C08
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.C08.DefaultCellStyle = DataGridViewCellStyle9
        Me.C08.HeaderText = "Value"
        Me.C08.Name = "C08"
        Me.C08.ReadOnly = True
        Me.C08.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C08.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C08.Width = 50
        '
        'C09
        '
        Me.C09.HeaderText = "Module"
        Me.C09.Name = "C09"
        Me.C09.ReadOnly = True
        Me.C09.Width = 70
        '
        'C0A
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0A.DefaultCellStyle = DataGridViewCellStyle10
        Me.C0A.HeaderText = "Tag"
        Me.C0A.Name = "C0A"
        Me.C0A.ReadOnly = True
        Me.C0A.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0A.Width = 67
        '
        'C0B
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        Me.C0B.DefaultCellStyle = DataGridViewCellStyle11
        Me.C0B.HeaderText = "Value"
        Me.C0B.Name = "C0B"
        Me.C0B.ReadOnly = True
        Me.C0B.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0B.Width = 50
        '
        'C0C
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0C.DefaultCellStyle = DataGridViewCellStyle12
        Me.C0C.HeaderText = "Tag"
        Me.C0C.Name = "C0C"
        Me.C0C.ReadOnly = True
        Me.C0C.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0C.Width = 67
        '
        'C0D
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.C0D.DefaultCellStyle = DataGridViewCellStyle13
        Me.C0D.HeaderText = "Value"
        Me.C0D.Name = "C0D"
        Me.C0D.ReadOnly = True
        Me.C0D.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0D.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0D.Width = 50
        '
        'C0E
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0E.DefaultCellStyle = DataGridViewCellStyle14
        Me.C0E.HeaderText = "Tag"
        Me.C0E.Name = "C0E"
        Me.C0E.ReadOnly = True
        Me.C0E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0E.Width = 67
        '
        'C0F
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.C0F.DefaultCellStyle = DataGridViewCellStyle15
        Me.C0F.HeaderText = "Value"
        Me.C0F.Name = "C0F"
        Me.C0F.ReadOnly = True
        Me.C0F.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0F.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0F.Width = 50
        '
        'C0G
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0G.DefaultCellStyle = DataGridViewCellStyle16
        Me.C0G.HeaderText = "Tag"
        Me.C0G.Name = "C0G"
        Me.C0G.ReadOnly = True
        Me.C0G.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0G.Width = 67
        '
        'C0H
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Blue
        Me.C0H.DefaultCellStyle = DataGridViewCellStyle17
        Me.C0H.HeaderText = "Value"
        Me.C0H.Name = "C0H"
        Me.C0H.ReadOnly = True
        Me.C0H.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0H.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0H.Width = 50
        '
        'TabAnalogFlag
        '
        Me.TabAnalogFlag.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalogFlag.Controls.Add(Me.lblDisplayAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.cboDisplayAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.lblSCateAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.cboSCateAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.lblMCateAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.cboMCateAFlag)
        Me.TabAnalogFlag.Controls.Add(Me.lblFormat2)
        Me.TabAnalogFlag.Controls.Add(Me.cboFormat2)
        Me.TabAnalogFlag.Controls.Add(Me.GridAnalogFlagDisplay)
        Me.TabAnalogFlag.Controls.Add(Me.optAnalogFlagBottom)
        Me.TabAnalogFlag.Controls.Add(Me.optAnalogFlagTop)
        Me.TabAnalogFlag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabAnalogFlag.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalogFlag.Name = "TabAnalogFlag"
        Me.TabAnalogFlag.Size = New System.Drawing.Size(952, 542)
        Me.TabAnalogFlag.TabIndex = 2
        Me.TabAnalogFlag.Text = "Flag"
        '
        'lblDisplayAFlag
        '
        Me.lblDisplayAFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblDisplayAFlag.Location = New System.Drawing.Point(716, 14)
        Me.lblDisplayAFlag.Name = "lblDisplayAFlag"
        Me.lblDisplayAFlag.Size = New System.Drawing.Size(48, 15)
        Me.lblDisplayAFlag.TabIndex = 200
        Me.lblDisplayAFlag.Text = "Display"
        Me.lblDisplayAFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisplayAFlag
        '
        Me.cboDisplayAFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboDisplayAFlag.FormattingEnabled = True
        Me.cboDisplayAFlag.Items.AddRange(New Object() {"Tag", "Alias"})
        Me.cboDisplayAFlag.Location = New System.Drawing.Point(766, 10)
        Me.cboDisplayAFlag.Name = "cboDisplayAFlag"
        Me.cboDisplayAFlag.Size = New System.Drawing.Size(76, 23)
        Me.cboDisplayAFlag.TabIndex = 199
        Me.cboDisplayAFlag.Tag = "ByPass"
        Me.cboDisplayAFlag.Text = "Tag"
        '
        'lblSCateAFlag
        '
        Me.lblSCateAFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateAFlag.Location = New System.Drawing.Point(353, 14)
        Me.lblSCateAFlag.Name = "lblSCateAFlag"
        Me.lblSCateAFlag.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateAFlag.TabIndex = 198
        Me.lblSCateAFlag.Text = "Secondary Category"
        Me.lblSCateAFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateAFlag
        '
        Me.cboSCateAFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateAFlag.FormattingEnabled = True
        Me.cboSCateAFlag.Location = New System.Drawing.Point(472, 10)
        Me.cboSCateAFlag.Name = "cboSCateAFlag"
        Me.cboSCateAFlag.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateAFlag.TabIndex = 196
        Me.cboSCateAFlag.Tag = "ByPass"
        '
        'lblMCateAFlag
        '
        Me.lblMCateAFlag.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateAFlag.Location = New System.Drawing.Point(6, 14)
        Me.lblMCateAFlag.Name = "lblMCateAFlag"
        Me.lblMCateAFlag.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateAFlag.TabIndex = 197
        Me.lblMCateAFlag.Text = "Primary Category"
        Me.lblMCateAFlag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateAFlag
        '
        Me.cboMCateAFlag.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateAFlag.FormattingEnabled = True
        Me.cboMCateAFlag.Location = New System.Drawing.Point(109, 10)
        Me.cboMCateAFlag.Name = "cboMCateAFlag"
        Me.cboMCateAFlag.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateAFlag.TabIndex = 195
        Me.cboMCateAFlag.Tag = "ByPass"
        '
        'lblFormat2
        '
        Me.lblFormat2.Location = New System.Drawing.Point(245, 42)
        Me.lblFormat2.Name = "lblFormat2"
        Me.lblFormat2.Size = New System.Drawing.Size(90, 15)
        Me.lblFormat2.TabIndex = 21
        Me.lblFormat2.Text = "Value Format"
        Me.lblFormat2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFormat2
        '
        Me.cboFormat2.FormattingEnabled = True
        Me.cboFormat2.Items.AddRange(New Object() {"Hex", "Dec"})
        Me.cboFormat2.Location = New System.Drawing.Point(337, 38)
        Me.cboFormat2.Name = "cboFormat2"
        Me.cboFormat2.Size = New System.Drawing.Size(54, 23)
        Me.cboFormat2.TabIndex = 20
        Me.cboFormat2.Text = "Dec"
        '
        'GridAnalogFlagDisplay
        '
        Me.GridAnalogFlagDisplay.AllowUserToAddRows = False
        Me.GridAnalogFlagDisplay.AllowUserToDeleteRows = False
        Me.GridAnalogFlagDisplay.AllowUserToResizeRows = False
        Me.GridAnalogFlagDisplay.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogFlagDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.GridAnalogFlagDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnalogFlagDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn49, Me.DataGridViewTextBoxColumn50, Me.DataGridViewTextBoxColumn51, Me.DataGridViewTextBoxColumn52, Me.DataGridViewTextBoxColumn53, Me.DataGridViewTextBoxColumn54, Me.DataGridViewTextBoxColumn55, Me.DataGridViewTextBoxColumn56, Me.DataGridViewTextBoxColumn57, Me.DataGridViewTextBoxColumn58, Me.DataGridViewTextBoxColumn59, Me.DataGridViewTextBoxColumn60, Me.DataGridViewTextBoxColumn61, Me.DataGridViewTextBoxColumn62, Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn64})
        Me.GridAnalogFlagDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridAnalogFlagDisplay.MultiSelect = False
        Me.GridAnalogFlagDisplay.Name = "GridAnalogFlagDisplay"
        Me.GridAnalogFlagDisplay.RowHeadersVisible = False
        Me.GridAnalogFlagDisplay.RowTemplate.Height = 20
        Me.GridAnalogFlagDisplay.Size = New System.Drawing.Size(853, 379)
        Me.GridAnalogFlagDisplay.TabIndex = 6
        '
        'DataGridViewTextBoxColumn49
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn49.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn49.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn49.Width = 47
        '
        'DataGridViewTextBoxColumn50
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn50.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn50.Width = 57
        '
        'DataGridViewTextBoxColumn51
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn51.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn51.Width = 47
        '
        'DataGridViewTextBoxColumn52
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn52.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn52.Width = 57
        '
        'DataGridViewTextBoxColumn53
        '
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn53.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn53.Width = 47
        '
        'DataGridViewTextBoxColumn54
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn54.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn54.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn54.Width = 57
        '
        'DataGridViewTextBoxColumn55
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn55.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn55.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn55.Width = 47
        '
        'DataGridViewTextBoxColumn56
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn56.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn56.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn56.Width = 57
        '
        'DataGridViewTextBoxColumn57
        '
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn57.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn57.Width = 47
        '
        'DataGridViewTextBoxColumn58
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn58.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn58.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn58.Width = 57
        '
        'DataGridViewTextBoxColumn59
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridViewTextBoxColumn59.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn59.Width = 47
        '
        'DataGridViewTextBoxColumn60
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle30
        Me.DataGridViewTextBoxColumn60.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn60.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn60.Width = 57
        '
        'DataGridViewTextBoxColumn61
        '
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn61.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn61.Width = 47
        '
        'DataGridViewTextBoxColumn62
        '
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn62.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn62.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn62.Width = 57
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle33
        Me.DataGridViewTextBoxColumn63.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn63.Width = 47
        '
        'DataGridViewTextBoxColumn64
        '
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn64.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn64.Name = "DataGridViewTextBoxColumn64"
        Me.DataGridViewTextBoxColumn64.ReadOnly = True
        Me.DataGridViewTextBoxColumn64.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn64.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn64.Width = 57
        '
        'optAnalogFlagBottom
        '
        Me.optAnalogFlagBottom.AutoSize = True
        Me.optAnalogFlagBottom.Location = New System.Drawing.Point(112, 40)
        Me.optAnalogFlagBottom.Name = "optAnalogFlagBottom"
        Me.optAnalogFlagBottom.Size = New System.Drawing.Size(110, 19)
        Me.optAnalogFlagBottom.TabIndex = 5
        Me.optAnalogFlagBottom.Text = "AM256 ~ AM511"
        Me.optAnalogFlagBottom.UseVisualStyleBackColor = True
        '
        'optAnalogFlagTop
        '
        Me.optAnalogFlagTop.AutoSize = True
        Me.optAnalogFlagTop.Checked = True
        Me.optAnalogFlagTop.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAnalogFlagTop.Location = New System.Drawing.Point(6, 40)
        Me.optAnalogFlagTop.Name = "optAnalogFlagTop"
        Me.optAnalogFlagTop.Size = New System.Drawing.Size(97, 19)
        Me.optAnalogFlagTop.TabIndex = 4
        Me.optAnalogFlagTop.TabStop = True
        Me.optAnalogFlagTop.Text = "AM0 ~ AM255"
        Me.optAnalogFlagTop.UseVisualStyleBackColor = True
        '
        'TabCateAllTags
        '
        Me.TabCateAllTags.BackColor = System.Drawing.SystemColors.Control
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsAFlag)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsAQ)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsAI)
        Me.TabCateAllTags.Controls.Add(Me.GridTagAFlag)
        Me.TabCateAllTags.Controls.Add(Me.GridTagAQ)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsDFlag)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsDQ)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsDI)
        Me.TabCateAllTags.Controls.Add(Me.GridTagAI)
        Me.TabCateAllTags.Controls.Add(Me.GridTagDFlag)
        Me.TabCateAllTags.Controls.Add(Me.GridTagDQ)
        Me.TabCateAllTags.Controls.Add(Me.lblSCateAllTags)
        Me.TabCateAllTags.Controls.Add(Me.cboSCateAllTags)
        Me.TabCateAllTags.Controls.Add(Me.lblMCateAllTags)
        Me.TabCateAllTags.Controls.Add(Me.cboMCateAllTags)
        Me.TabCateAllTags.Controls.Add(Me.GridTagDI)
        Me.TabCateAllTags.Location = New System.Drawing.Point(4, 24)
        Me.TabCateAllTags.Name = "TabCateAllTags"
        Me.TabCateAllTags.Size = New System.Drawing.Size(1074, 579)
        Me.TabCateAllTags.TabIndex = 4
        Me.TabCateAllTags.Text = "By Category"
        '
        'lblAllTagsAFlag
        '
        Me.lblAllTagsAFlag.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAFlag.Location = New System.Drawing.Point(654, 300)
        Me.lblAllTagsAFlag.Name = "lblAllTagsAFlag"
        Me.lblAllTagsAFlag.Size = New System.Drawing.Size(72, 15)
        Me.lblAllTagsAFlag.TabIndex = 205
        Me.lblAllTagsAFlag.Text = "Analog Flag"
        Me.lblAllTagsAFlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsAQ
        '
        Me.lblAllTagsAQ.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAQ.Location = New System.Drawing.Point(332, 300)
        Me.lblAllTagsAQ.Name = "lblAllTagsAQ"
        Me.lblAllTagsAQ.Size = New System.Drawing.Size(84, 15)
        Me.lblAllTagsAQ.TabIndex = 204
        Me.lblAllTagsAQ.Text = "Analog Output"
        Me.lblAllTagsAQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsAI
        '
        Me.lblAllTagsAI.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAI.Location = New System.Drawing.Point(10, 300)
        Me.lblAllTagsAI.Name = "lblAllTagsAI"
        Me.lblAllTagsAI.Size = New System.Drawing.Size(75, 15)
        Me.lblAllTagsAI.TabIndex = 203
        Me.lblAllTagsAI.Text = "Analog Input"
        Me.lblAllTagsAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridTagAFlag
        '
        Me.GridTagAFlag.AllowUserToAddRows = False
        Me.GridTagAFlag.AllowUserToDeleteRows = False
        Me.GridTagAFlag.AllowUserToResizeColumns = False
        Me.GridTagAFlag.AllowUserToResizeRows = False
        Me.GridTagAFlag.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.GridTagAFlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAFlag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAFlag, Me.ValueAFlag, Me.AliasAFlag, Me.IndexAFlag})
        Me.GridTagAFlag.Location = New System.Drawing.Point(654, 320)
        Me.GridTagAFlag.MultiSelect = False
        Me.GridTagAFlag.Name = "GridTagAFlag"
        Me.GridTagAFlag.ReadOnly = True
        Me.GridTagAFlag.RowHeadersVisible = False
        Me.GridTagAFlag.RowTemplate.Height = 20
        Me.GridTagAFlag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAFlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAFlag.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAFlag.TabIndex = 202
        '
        'TagAFlag
        '
        Me.TagAFlag.HeaderText = "Tag"
        Me.TagAFlag.Name = "TagAFlag"
        Me.TagAFlag.ReadOnly = True
        Me.TagAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAFlag.Width = 43
        '
        'ValueAFlag
        '
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAFlag.DefaultCellStyle = DataGridViewCellStyle36
        Me.ValueAFlag.HeaderText = "Value"
        Me.ValueAFlag.Name = "ValueAFlag"
        Me.ValueAFlag.ReadOnly = True
        Me.ValueAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAFlag.Width = 45
        '
        'AliasAFlag
        '
        Me.AliasAFlag.HeaderText = "Alias"
        Me.AliasAFlag.Name = "AliasAFlag"
        Me.AliasAFlag.ReadOnly = True
        Me.AliasAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAFlag.Width = 230
        '
        'IndexAFlag
        '
        Me.IndexAFlag.HeaderText = "Index"
        Me.IndexAFlag.Name = "IndexAFlag"
        Me.IndexAFlag.ReadOnly = True
        Me.IndexAFlag.Width = 50
        '
        'GridTagAQ
        '
        Me.GridTagAQ.AllowUserToAddRows = False
        Me.GridTagAQ.AllowUserToDeleteRows = False
        Me.GridTagAQ.AllowUserToResizeColumns = False
        Me.GridTagAQ.AllowUserToResizeRows = False
        Me.GridTagAQ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.GridTagAQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAQ, Me.ValueAQ, Me.AliasAQ, Me.IndexAQ})
        Me.GridTagAQ.Location = New System.Drawing.Point(332, 320)
        Me.GridTagAQ.MultiSelect = False
        Me.GridTagAQ.Name = "GridTagAQ"
        Me.GridTagAQ.ReadOnly = True
        Me.GridTagAQ.RowHeadersVisible = False
        Me.GridTagAQ.RowTemplate.Height = 20
        Me.GridTagAQ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAQ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAQ.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAQ.TabIndex = 201
        '
        'TagAQ
        '
        Me.TagAQ.HeaderText = "Tag"
        Me.TagAQ.Name = "TagAQ"
        Me.TagAQ.ReadOnly = True
        Me.TagAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAQ.Width = 38
        '
        'ValueAQ
        '
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAQ.DefaultCellStyle = DataGridViewCellStyle38
        Me.ValueAQ.HeaderText = "Value"
        Me.ValueAQ.Name = "ValueAQ"
        Me.ValueAQ.ReadOnly = True
        Me.ValueAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAQ.Width = 45
        '
        'AliasAQ
        '
        Me.AliasAQ.HeaderText = "Alias"
        Me.AliasAQ.Name = "AliasAQ"
        Me.AliasAQ.ReadOnly = True
        Me.AliasAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAQ.Width = 230
        '
        'IndexAQ
        '
        Me.IndexAQ.HeaderText = "Index"
        Me.IndexAQ.Name = "IndexAQ"
        Me.IndexAQ.ReadOnly = True
        Me.IndexAQ.Width = 50
        '
        'lblAllTagsDFlag
        '
        Me.lblAllTagsDFlag.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDFlag.Location = New System.Drawing.Point(654, 53)
        Me.lblAllTagsDFlag.Name = "lblAllTagsDFlag"
        Me.lblAllTagsDFlag.Size = New System.Drawing.Size(69, 15)
        Me.lblAllTagsDFlag.TabIndex = 200
        Me.lblAllTagsDFlag.Text = "Digital Flag"
        Me.lblAllTagsDFlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsDQ
        '
        Me.lblAllTagsDQ.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDQ.Location = New System.Drawing.Point(332, 53)
        Me.lblAllTagsDQ.Name = "lblAllTagsDQ"
        Me.lblAllTagsDQ.Size = New System.Drawing.Size(81, 15)
        Me.lblAllTagsDQ.TabIndex = 199
        Me.lblAllTagsDQ.Text = "Digital Output"
        Me.lblAllTagsDQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsDI
        '
        Me.lblAllTagsDI.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDI.Location = New System.Drawing.Point(10, 53)
        Me.lblAllTagsDI.Name = "lblAllTagsDI"
        Me.lblAllTagsDI.Size = New System.Drawing.Size(72, 15)
        Me.lblAllTagsDI.TabIndex = 198
        Me.lblAllTagsDI.Text = "Digital Input"
        Me.lblAllTagsDI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridTagAI
        '
        Me.GridTagAI.AllowUserToAddRows = False
        Me.GridTagAI.AllowUserToDeleteRows = False
        Me.GridTagAI.AllowUserToResizeColumns = False
        Me.GridTagAI.AllowUserToResizeRows = False
        Me.GridTagAI.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.GridTagAI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAI, Me.ValueAI, Me.AliasAI, Me.IndexAI})
        Me.GridTagAI.Location = New System.Drawing.Point(10, 320)
        Me.GridTagAI.MultiSelect = False
        Me.GridTagAI.Name = "GridTagAI"
        Me.GridTagAI.ReadOnly = True
        Me.GridTagAI.RowHeadersVisible = False
        Me.GridTagAI.RowTemplate.Height = 20
        Me.GridTagAI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAI.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAI.TabIndex = 197
        '
        'TagAI
        '
        Me.TagAI.HeaderText = "Tag"
        Me.TagAI.Name = "TagAI"
        Me.TagAI.ReadOnly = True
        Me.TagAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAI.Width = 38
        '
        'ValueAI
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAI.DefaultCellStyle = DataGridViewCellStyle40
        Me.ValueAI.HeaderText = "Value"
        Me.ValueAI.Name = "ValueAI"
        Me.ValueAI.ReadOnly = True
        Me.ValueAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAI.Width = 45
        '
        'AliasAI
        '
        Me.AliasAI.HeaderText = "Alias"
        Me.AliasAI.Name = "AliasAI"
        Me.AliasAI.ReadOnly = True
        Me.AliasAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAI.Width = 230
        '
        'IndexAI
        '
        Me.IndexAI.HeaderText = "Index"
        Me.IndexAI.Name = "IndexAI"
        Me.IndexAI.ReadOnly = True
        Me.IndexAI.Width = 50
        '
        'GridTagDFlag
        '
        Me.GridTagDFlag.AllowUserToAddRows = False
        Me.GridTagDFlag.AllowUserToDeleteRows = False
        Me.GridTagDFlag.AllowUserToResizeColumns = False
        Me.GridTagDFlag.AllowUserToResizeRows = False
        Me.GridTagDFlag.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.GridTagDFlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDFlag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagDFlag, Me.ValueDFlag, Me.AliasDFlag, Me.IndexDFlag})
        Me.GridTagDFlag.Location = New System.Drawing.Point(654, 74)
        Me.GridTagDFlag.MultiSelect = False
        Me.GridTagDFlag.Name = "GridTagDFlag"
        Me.GridTagDFlag.ReadOnly = True
        Me.GridTagDFlag.RowHeadersVisible = False
        Me.GridTagDFlag.RowTemplate.Height = 20
        Me.GridTagDFlag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDFlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDFlag.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDFlag.TabIndex = 196
        '
        'TagDFlag
        '
        Me.TagDFlag.HeaderText = "Tag"
        Me.TagDFlag.Name = "TagDFlag"
        Me.TagDFlag.ReadOnly = True
        Me.TagDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagDFlag.Width = 38
        '
        'ValueDFlag
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDFlag.DefaultCellStyle = DataGridViewCellStyle42
        Me.ValueDFlag.HeaderText = "Value"
        Me.ValueDFlag.Name = "ValueDFlag"
        Me.ValueDFlag.ReadOnly = True
        Me.ValueDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueDFlag.Width = 41
        '
        'AliasDFlag
        '
        Me.AliasDFlag.HeaderText = "Alias"
        Me.AliasDFlag.Name = "AliasDFlag"
        Me.AliasDFlag.ReadOnly = True
        Me.AliasDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasDFlag.Width = 235
        '
        'IndexDFlag
        '
        Me.IndexDFlag.HeaderText = "Index"
        Me.IndexDFlag.Name = "IndexDFlag"
        Me.IndexDFlag.ReadOnly = True
        Me.IndexDFlag.Width = 50
        '
        'GridTagDQ
        '
        Me.GridTagDQ.AllowUserToAddRows = False
        Me.GridTagDQ.AllowUserToDeleteRows = False
        Me.GridTagDQ.AllowUserToResizeColumns = False
        Me.GridTagDQ.AllowUserToResizeRows = False
        Me.GridTagDQ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.GridTagDQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagDQ, Me.ValueDQ, Me.AliasDQ, Me.IndexDQ})
        Me.GridTagDQ.Location = New System.Drawing.Point(332, 74)
        Me.GridTagDQ.MultiSelect = False
        Me.GridTagDQ.Name = "GridTagDQ"
        Me.GridTagDQ.ReadOnly = True
        Me.GridTagDQ.RowHeadersVisible = False
        Me.GridTagDQ.RowTemplate.Height = 20
        Me.GridTagDQ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDQ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDQ.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDQ.TabIndex = 195
        '
        'TagDQ
        '
        Me.TagDQ.HeaderText = "Tag"
        Me.TagDQ.Name = "TagDQ"
        Me.TagDQ.ReadOnly = True
        Me.TagDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagDQ.Width = 38
        '
        'ValueDQ
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDQ.DefaultCellStyle = DataGridViewCellStyle44
        Me.ValueDQ.HeaderText = "Value"
        Me.ValueDQ.Name = "ValueDQ"
        Me.ValueDQ.ReadOnly = True
        Me.ValueDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueDQ.Width = 41
        '
        'AliasDQ
        '
        Me.AliasDQ.HeaderText = "Alias"
        Me.AliasDQ.Name = "AliasDQ"
        Me.AliasDQ.ReadOnly = True
        Me.AliasDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasDQ.Width = 235
        '
        'IndexDQ
        '
        Me.IndexDQ.HeaderText = "Index"
        Me.IndexDQ.Name = "IndexDQ"
        Me.IndexDQ.ReadOnly = True
        Me.IndexDQ.Width = 50
        '
        'lblSCateAllTags
        '
        Me.lblSCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateAllTags.Location = New System.Drawing.Point(366, 20)
        Me.lblSCateAllTags.Name = "lblSCateAllTags"
        Me.lblSCateAllTags.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateAllTags.TabIndex = 194
        Me.lblSCateAllTags.Text = "Secondary Category"
        Me.lblSCateAllTags.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateAllTags
        '
        Me.cboSCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateAllTags.FormattingEnabled = True
        Me.cboSCateAllTags.Location = New System.Drawing.Point(485, 16)
        Me.cboSCateAllTags.Name = "cboSCateAllTags"
        Me.cboSCateAllTags.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateAllTags.TabIndex = 192
        Me.cboSCateAllTags.Tag = "ByPass"
        '
        'lblMCateAllTags
        '
        Me.lblMCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateAllTags.Location = New System.Drawing.Point(10, 20)
        Me.lblMCateAllTags.Name = "lblMCateAllTags"
    End Sub

End Class
