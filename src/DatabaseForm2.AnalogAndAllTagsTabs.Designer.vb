Partial Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SSTabAnalog.Controls.Add(Me.TabAnalogFlag)
        Me.SSTabAnalog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabAnalog.Location = New System.Drawing.Point(6, 6)
        Me.SSTabAnalog.Name = "SSTabAnalog"
        Me.SSTabAnalog.SelectedIndex = 0
        Me.SSTabAnalog.Size = New System.Drawing.Size(960, 487)
        Me.SSTabAnalog.TabIndex = 1
        '
        'TabAnalogIO
        '
        Me.TabAnalogIO.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalogIO.Controls.Add(Me.cboUnit2)
        Me.TabAnalogIO.Controls.Add(Me.cboUnit1)
        Me.TabAnalogIO.Controls.Add(Me.GridAIQ)
        Me.TabAnalogIO.Controls.Add(Me.lblDisplayAIO)
        Me.TabAnalogIO.Controls.Add(Me.cboDisplayAIO)
        Me.TabAnalogIO.Controls.Add(Me.lblSCateAIO)
        Me.TabAnalogIO.Controls.Add(Me.cboSCateAIO)
        Me.TabAnalogIO.Controls.Add(Me.lblMCateAIO)
        Me.TabAnalogIO.Controls.Add(Me.cboMCateAIO)
        Me.TabAnalogIO.Controls.Add(Me.lblFormat1)
        Me.TabAnalogIO.Controls.Add(Me.cboFormat1)
        Me.TabAnalogIO.Controls.Add(Me.optAnalogOutput)
        Me.TabAnalogIO.Controls.Add(Me.optAnalogInput)
        Me.TabAnalogIO.Controls.Add(Me.GridAnalogDisplay)
        Me.TabAnalogIO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabAnalogIO.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalogIO.Name = "TabAnalogIO"
        Me.TabAnalogIO.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalogIO.Size = New System.Drawing.Size(952, 459)
        Me.TabAnalogIO.TabIndex = 0
        Me.TabAnalogIO.Text = "I/O"
        '
        'cboUnit2
        '
        Me.cboUnit2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cboUnit2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnit2.ForeColor = System.Drawing.Color.Black
        Me.cboUnit2.FormattingEnabled = True
        Me.cboUnit2.Items.AddRange(New Object() {"°C", "°F"})
        Me.cboUnit2.Location = New System.Drawing.Point(179, 330)
        Me.cboUnit2.Name = "cboUnit2"
        Me.cboUnit2.Size = New System.Drawing.Size(51, 22)
        Me.cboUnit2.TabIndex = 212
        Me.cboUnit2.Tag = "ByPass"
        Me.cboUnit2.Text = "°C"
        '
        'cboUnit1
        '
        Me.cboUnit1.BackColor = System.Drawing.Color.Azure
        Me.cboUnit1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboUnit1.ForeColor = System.Drawing.Color.Black
        Me.cboUnit1.FormattingEnabled = True
        Me.cboUnit1.Items.AddRange(New Object() {"°C", "°F"})
        Me.cboUnit1.Location = New System.Drawing.Point(179, 302)
        Me.cboUnit1.Name = "cboUnit1"
        Me.cboUnit1.Size = New System.Drawing.Size(51, 22)
        Me.cboUnit1.TabIndex = 211
        Me.cboUnit1.Tag = "ByPass"
        Me.cboUnit1.Text = "°C"
        '
        'GridAIQ
        '
        Me.GridAIQ.AllowUserToAddRows = False
        Me.GridAIQ.AllowUserToDeleteRows = False
        Me.GridAIQ.AllowUserToResizeRows = False
        Me.GridAIQ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAIQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle46
        Me.GridAIQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAIQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cTag, Me.cValue, Me.cUnit})
        Me.GridAIQ.Location = New System.Drawing.Point(6, 230)
        Me.GridAIQ.MultiSelect = False
        Me.GridAIQ.Name = "GridAIQ"
        Me.GridAIQ.ReadOnly = True
        Me.GridAIQ.RowHeadersVisible = False
        Me.GridAIQ.RowTemplate.Height = 20
        Me.GridAIQ.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.GridAIQ.Size = New System.Drawing.Size(170, 153)
        Me.GridAIQ.TabIndex = 210
        '
        'cTag
        '
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cTag.DefaultCellStyle = DataGridViewCellStyle47
        Me.cTag.HeaderText = "Tag"
        Me.cTag.Name = "cTag"
        Me.cTag.ReadOnly = True
        Me.cTag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTag.Width = 67
        '
        'cValue
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.Blue
        Me.cValue.DefaultCellStyle = DataGridViewCellStyle48
        Me.cValue.HeaderText = "Value"
        Me.cValue.Name = "cValue"
        Me.cValue.ReadOnly = True
        Me.cValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cValue.Width = 50
        '
        'cUnit
        '
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cUnit.DefaultCellStyle = DataGridViewCellStyle49
        Me.cUnit.HeaderText = "Unit"
        Me.cUnit.Name = "cUnit"
        Me.cUnit.ReadOnly = True
        Me.cUnit.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cUnit.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cUnit.Width = 50
        '
        'lblDisplayAIO
        '
        Me.lblDisplayAIO.ForeColor = System.Drawing.Color.Brown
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
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.GridAnalogDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnalogDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.C00, Me.C01, Me.C02, Me.C03, Me.C04, Me.C05, Me.C06, Me.C07, Me.C08, Me.C09, Me.C0A, Me.C0B, Me.C0C, Me.C0D, Me.C0E, Me.C0F, Me.C0G, Me.C0H})
        Me.GridAnalogDisplay.Location = New System.Drawing.Point(6, 68)
        Me.GridAnalogDisplay.MultiSelect = False
        Me.GridAnalogDisplay.Name = "GridAnalogDisplay"
        Me.GridAnalogDisplay.ReadOnly = True
        Me.GridAnalogDisplay.RowHeadersVisible = False
        Me.GridAnalogDisplay.RowTemplate.Height = 20
        Me.GridAnalogDisplay.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.GridAnalogDisplay.Size = New System.Drawing.Size(853, 132)
        Me.GridAnalogDisplay.TabIndex = 0
        '
        'C00
        '
        Me.C00.HeaderText = "Module"
        Me.C00.Name = "C00"
        Me.C00.ReadOnly = True
        Me.C00.Width = WM_WINDOWPOSCHANGING
        '
        'C01
        '
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C01.DefaultCellStyle = DataGridViewCellStyle51
        Me.C01.HeaderText = "Tag"
        Me.C01.Name = "C01"
        Me.C01.ReadOnly = True
        Me.C01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C01.Width = 67
        '
        'C02
        '
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.ForeColor = System.Drawing.Color.Blue
        Me.C02.DefaultCellStyle = DataGridViewCellStyle52
        Me.C02.HeaderText = "Value"
        Me.C02.Name = "C02"
        Me.C02.ReadOnly = True
        Me.C02.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C02.Width = 50
        '
        'C03
        '
        DataGridViewCellStyle53.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C03.DefaultCellStyle = DataGridViewCellStyle53
        Me.C03.HeaderText = "Tag"
        Me.C03.Name = "C03"
        Me.C03.ReadOnly = True
        Me.C03.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C03.Width = 67
        '
        'C04
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle54.ForeColor = System.Drawing.Color.Blue
        Me.C04.DefaultCellStyle = DataGridViewCellStyle54
        Me.C04.HeaderText = "Value"
        Me.C04.Name = "C04"
        Me.C04.ReadOnly = True
        Me.C04.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C04.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C04.Width = 50
        '
        'C05
        '
        DataGridViewCellStyle55.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C05.DefaultCellStyle = DataGridViewCellStyle55
        Me.C05.HeaderText = "Tag"
        Me.C05.Name = "C05"
        Me.C05.ReadOnly = True
        Me.C05.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C05.Width = 67
        '
        'C06
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Blue
        Me.C06.DefaultCellStyle = DataGridViewCellStyle56
        Me.C06.HeaderText = "Value"
        Me.C06.Name = "C06"
        Me.C06.ReadOnly = True
        Me.C06.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C06.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C06.Width = 50
        '
        'C07
        '
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C07.DefaultCellStyle = DataGridViewCellStyle57
        Me.C07.HeaderText = "Tag"
        Me.C07.Name = "C07"
        Me.C07.ReadOnly = True
        Me.C07.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C07.Width = 67
        '
        'C08
        '
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle58.ForeColor = System.Drawing.Color.Blue
        Me.C08.DefaultCellStyle = DataGridViewCellStyle58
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
        Me.C09.Width = WM_WINDOWPOSCHANGING
        '
        'C0A
        '
        DataGridViewCellStyle59.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0A.DefaultCellStyle = DataGridViewCellStyle59
        Me.C0A.HeaderText = "Tag"
        Me.C0A.Name = "C0A"
        Me.C0A.ReadOnly = True
        Me.C0A.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0A.Width = 67
        '
        'C0B
        '
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle60.ForeColor = System.Drawing.Color.Blue
        Me.C0B.DefaultCellStyle = DataGridViewCellStyle60
        Me.C0B.HeaderText = "Value"
        Me.C0B.Name = "C0B"
        Me.C0B.ReadOnly = True
        Me.C0B.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0B.Width = 50
        '
        'C0C
        '
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0C.DefaultCellStyle = DataGridViewCellStyle61
        Me.C0C.HeaderText = "Tag"
        Me.C0C.Name = "C0C"
        Me.C0C.ReadOnly = True
        Me.C0C.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0C.Width = 67
        '
        'C0D
        '
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle62.ForeColor = System.Drawing.Color.Blue
        Me.C0D.DefaultCellStyle = DataGridViewCellStyle62
        Me.C0D.HeaderText = "Value"
        Me.C0D.Name = "C0D"
        Me.C0D.ReadOnly = True
        Me.C0D.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0D.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0D.Width = 50
        '
        'C0E
        '
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0E.DefaultCellStyle = DataGridViewCellStyle63
        Me.C0E.HeaderText = "Tag"
        Me.C0E.Name = "C0E"
        Me.C0E.ReadOnly = True
        Me.C0E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0E.Width = 67
        '
        'C0F
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.ForeColor = System.Drawing.Color.Blue
        Me.C0F.DefaultCellStyle = DataGridViewCellStyle64
        Me.C0F.HeaderText = "Value"
        Me.C0F.Name = "C0F"
        Me.C0F.ReadOnly = True
        Me.C0F.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C0F.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0F.Width = 50
        '
        'C0G
        '
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.C0G.DefaultCellStyle = DataGridViewCellStyle65
        Me.C0G.HeaderText = "Tag"
        Me.C0G.Name = "C0G"
        Me.C0G.ReadOnly = True
        Me.C0G.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C0G.Width = 67
        '
        'C0H
        '
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.ForeColor = System.Drawing.Color.Blue
        Me.C0H.DefaultCellStyle = DataGridViewCellStyle66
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
        Me.TabAnalogFlag.Size = New System.Drawing.Size(952, 459)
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
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle67.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle67.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle67.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle67.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle67.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogFlagDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle67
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
        DataGridViewCellStyle68.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn49.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridViewTextBoxColumn49.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn49.Width = 47
        '
        'DataGridViewTextBoxColumn50
        '
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle69.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridViewTextBoxColumn50.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn50.Width = 57
        '
        'DataGridViewTextBoxColumn51
        '
        DataGridViewCellStyle70.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn51.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn51.Width = 47
        '
        'DataGridViewTextBoxColumn52
        '
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle71.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn52.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn52.Width = 57
        '
        'DataGridViewTextBoxColumn53
        '
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle72
        Me.DataGridViewTextBoxColumn53.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn53.Width = 47
        '
        'DataGridViewTextBoxColumn54
        '
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle73
        Me.DataGridViewTextBoxColumn54.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn54.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn54.Width = 57
        '
        'DataGridViewTextBoxColumn55
        '
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn55.DefaultCellStyle = DataGridViewCellStyle74
        Me.DataGridViewTextBoxColumn55.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn55.Width = 47
        '
        'DataGridViewTextBoxColumn56
        '
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle75
        Me.DataGridViewTextBoxColumn56.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn56.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn56.Width = 57
        '
        'DataGridViewTextBoxColumn57
        '
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle76
        Me.DataGridViewTextBoxColumn57.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn57.Width = 47
        '
        'DataGridViewTextBoxColumn58
        '
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle77.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle77
        Me.DataGridViewTextBoxColumn58.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn58.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn58.Width = 57
        '
        'DataGridViewTextBoxColumn59
        '
        DataGridViewCellStyle78.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle78
        Me.DataGridViewTextBoxColumn59.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn59.Width = 47
        '
        'DataGridViewTextBoxColumn60
        '
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle79.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle79
        Me.DataGridViewTextBoxColumn60.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn60.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn60.Width = 57
        '
        'DataGridViewTextBoxColumn61
        '
        DataGridViewCellStyle80.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle80
        Me.DataGridViewTextBoxColumn61.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn61.Width = 47
        '
        'DataGridViewTextBoxColumn62
        '
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle81
        Me.DataGridViewTextBoxColumn62.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn62.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn62.Width = 57
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle82
        Me.DataGridViewTextBoxColumn63.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn63.Width = 47
        '
        'DataGridViewTextBoxColumn64
        '
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle83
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
        Me.TabCateAllTags.Size = New System.Drawing.Size(1074, 495)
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
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle84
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
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAFlag.DefaultCellStyle = DataGridViewCellStyle85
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
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle86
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
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAQ.DefaultCellStyle = DataGridViewCellStyle87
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
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle88.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle88.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle88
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
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAI.DefaultCellStyle = DataGridViewCellStyle89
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
    End Sub

End Class
