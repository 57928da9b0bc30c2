Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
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
        DataGridViewCellStyle65.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle65
        Me.DataGridViewTextBoxColumn17.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 38
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle66.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle66
        Me.DataGridViewTextBoxColumn18.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 50
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle67.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle67
        Me.DataGridViewTextBoxColumn19.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 38
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle68.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle68
        Me.DataGridViewTextBoxColumn20.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle69.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle69
        Me.DataGridViewTextBoxColumn21.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 38
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle70.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle70
        Me.DataGridViewTextBoxColumn22.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 50
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle71.BackColor = System.Drawing.Color.Azure
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle71
        Me.DataGridViewTextBoxColumn23.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 38
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle72.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle72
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
        Me.TabAnalog.Size = New System.Drawing.Size(1152, 495)
        Me.TabAnalog.TabIndex = 2
        Me.TabAnalog.Text = "Analog"
        '
        'SSTabAnalog
        '
        Me.SSTabAnalog.Controls.Add(Me.TabAnalogIO)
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
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAIQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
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
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cTag.DefaultCellStyle = DataGridViewCellStyle74
        Me.cTag.HeaderText = "Tag"
        Me.cTag.Name = "cTag"
        Me.cTag.ReadOnly = True
        Me.cTag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cTag.Width = 67
        '
        'cValue
        '
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.Blue
        Me.cValue.DefaultCellStyle = DataGridViewCellStyle75
        Me.cValue.HeaderText = "Value"
        Me.cValue.Name = "cValue"
        Me.cValue.ReadOnly = True
        Me.cValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cValue.Width = 50
        '
        'cUnit
        '
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.cUnit.DefaultCellStyle = DataGridViewCellStyle76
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
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle77
        Me.GridAnalogDisplay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAnalogDisplay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AnalogDisplayColumn00, Me.AnalogDisplayColumn01, Me.AnalogDisplayColumn02, Me.AnalogDisplayColumn03, Me.AnalogDisplayColumn04, Me.AnalogDisplayColumn05, Me.AnalogDisplayColumn06, Me.AnalogDisplayColumn07, Me.AnalogDisplayColumn08, Me.AnalogDisplayColumn09, Me.AnalogDisplayColumn0A, Me.AnalogDisplayColumn0B, Me.AnalogDisplayColumn0C, Me.AnalogDisplayColumn0D, Me.AnalogDisplayColumn0E, Me.AnalogDisplayColumn0F, Me.AnalogDisplayColumn0G, Me.AnalogDisplayColumn0H})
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
        'AnalogDisplayColumn00
        '
        Me.AnalogDisplayColumn00.HeaderText = "Module"
        Me.AnalogDisplayColumn00.Name = "C00"
        Me.AnalogDisplayColumn00.ReadOnly = True
        Me.AnalogDisplayColumn00.Width = 70
        '
        'AnalogDisplayColumn01
        '
        DataGridViewCellStyle78.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn01.DefaultCellStyle = DataGridViewCellStyle78
        Me.AnalogDisplayColumn01.HeaderText = "Tag"
        Me.AnalogDisplayColumn01.Name = "C01"
        Me.AnalogDisplayColumn01.ReadOnly = True
        Me.AnalogDisplayColumn01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn01.Width = 67
        '
        'AnalogDisplayColumn02
        '
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle79.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn02.DefaultCellStyle = DataGridViewCellStyle79
        Me.AnalogDisplayColumn02.HeaderText = "Value"
        Me.AnalogDisplayColumn02.Name = "C02"
        Me.AnalogDisplayColumn02.ReadOnly = True
        Me.AnalogDisplayColumn02.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn02.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn02.Width = 50
        '
        'AnalogDisplayColumn03
        '
        DataGridViewCellStyle80.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn03.DefaultCellStyle = DataGridViewCellStyle80
        Me.AnalogDisplayColumn03.HeaderText = "Tag"
        Me.AnalogDisplayColumn03.Name = "C03"
        Me.AnalogDisplayColumn03.ReadOnly = True
        Me.AnalogDisplayColumn03.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn03.Width = 67
        '
        'AnalogDisplayColumn04
        '
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn04.DefaultCellStyle = DataGridViewCellStyle81
        Me.AnalogDisplayColumn04.HeaderText = "Value"
        Me.AnalogDisplayColumn04.Name = "C04"
        Me.AnalogDisplayColumn04.ReadOnly = True
        Me.AnalogDisplayColumn04.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn04.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn04.Width = 50
        '
        'AnalogDisplayColumn05
        '
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn05.DefaultCellStyle = DataGridViewCellStyle82
        Me.AnalogDisplayColumn05.HeaderText = "Tag"
        Me.AnalogDisplayColumn05.Name = "C05"
        Me.AnalogDisplayColumn05.ReadOnly = True
        Me.AnalogDisplayColumn05.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn05.Width = 67
        '
        'AnalogDisplayColumn06
        '
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn06.DefaultCellStyle = DataGridViewCellStyle83
        Me.AnalogDisplayColumn06.HeaderText = "Value"
        Me.AnalogDisplayColumn06.Name = "C06"
        Me.AnalogDisplayColumn06.ReadOnly = True
        Me.AnalogDisplayColumn06.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn06.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn06.Width = 50
        '
        'AnalogDisplayColumn07
        '
        DataGridViewCellStyle84.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn07.DefaultCellStyle = DataGridViewCellStyle84
        Me.AnalogDisplayColumn07.HeaderText = "Tag"
        Me.AnalogDisplayColumn07.Name = "C07"
        Me.AnalogDisplayColumn07.ReadOnly = True
        Me.AnalogDisplayColumn07.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn07.Width = 67
        '
        'AnalogDisplayColumn08
        '
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle85.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn08.DefaultCellStyle = DataGridViewCellStyle85
        Me.AnalogDisplayColumn08.HeaderText = "Value"
        Me.AnalogDisplayColumn08.Name = "C08"
        Me.AnalogDisplayColumn08.ReadOnly = True
        Me.AnalogDisplayColumn08.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn08.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn08.Width = 50
        '
        'AnalogDisplayColumn09
        '
        Me.AnalogDisplayColumn09.HeaderText = "Module"
        Me.AnalogDisplayColumn09.Name = "C09"
        Me.AnalogDisplayColumn09.ReadOnly = True
        Me.AnalogDisplayColumn09.Width = 70
        '
        'AnalogDisplayColumn0A
        '
        DataGridViewCellStyle86.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn0A.DefaultCellStyle = DataGridViewCellStyle86
        Me.AnalogDisplayColumn0A.HeaderText = "Tag"
        Me.AnalogDisplayColumn0A.Name = "C0A"
        Me.AnalogDisplayColumn0A.ReadOnly = True
        Me.AnalogDisplayColumn0A.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0A.Width = 67
        '
        'AnalogDisplayColumn0B
        '
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle87.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn0B.DefaultCellStyle = DataGridViewCellStyle87
        Me.AnalogDisplayColumn0B.HeaderText = "Value"
        Me.AnalogDisplayColumn0B.Name = "C0B"
        Me.AnalogDisplayColumn0B.ReadOnly = True
        Me.AnalogDisplayColumn0B.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn0B.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0B.Width = 50
        '
        'AnalogDisplayColumn0C
        '
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn0C.DefaultCellStyle = DataGridViewCellStyle88
        Me.AnalogDisplayColumn0C.HeaderText = "Tag"
        Me.AnalogDisplayColumn0C.Name = "C0C"
        Me.AnalogDisplayColumn0C.ReadOnly = True
        Me.AnalogDisplayColumn0C.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0C.Width = 67
        '
        'AnalogDisplayColumn0D
        '
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle89.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn0D.DefaultCellStyle = DataGridViewCellStyle89
        Me.AnalogDisplayColumn0D.HeaderText = "Value"
        Me.AnalogDisplayColumn0D.Name = "C0D"
        Me.AnalogDisplayColumn0D.ReadOnly = True
        Me.AnalogDisplayColumn0D.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn0D.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0D.Width = 50
        '
        'AnalogDisplayColumn0E
        '
        DataGridViewCellStyle90.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn0E.DefaultCellStyle = DataGridViewCellStyle90
        Me.AnalogDisplayColumn0E.HeaderText = "Tag"
        Me.AnalogDisplayColumn0E.Name = "C0E"
        Me.AnalogDisplayColumn0E.ReadOnly = True
        Me.AnalogDisplayColumn0E.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0E.Width = 67
        '
        'AnalogDisplayColumn0F
        '
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle91.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn0F.DefaultCellStyle = DataGridViewCellStyle91
        Me.AnalogDisplayColumn0F.HeaderText = "Value"
        Me.AnalogDisplayColumn0F.Name = "C0F"
        Me.AnalogDisplayColumn0F.ReadOnly = True
        Me.AnalogDisplayColumn0F.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn0F.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0F.Width = 50
        '
        'AnalogDisplayColumn0G
        '
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.AnalogDisplayColumn0G.DefaultCellStyle = DataGridViewCellStyle92
        Me.AnalogDisplayColumn0G.HeaderText = "Tag"
        Me.AnalogDisplayColumn0G.Name = "C0G"
        Me.AnalogDisplayColumn0G.ReadOnly = True
        Me.AnalogDisplayColumn0G.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0G.Width = 67
        '
        'AnalogDisplayColumn0H
        '
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle93.ForeColor = System.Drawing.Color.Blue
        Me.AnalogDisplayColumn0H.DefaultCellStyle = DataGridViewCellStyle93
        Me.AnalogDisplayColumn0H.HeaderText = "Value"
        Me.AnalogDisplayColumn0H.Name = "C0H"
        Me.AnalogDisplayColumn0H.ReadOnly = True
        Me.AnalogDisplayColumn0H.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AnalogDisplayColumn0H.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AnalogDisplayColumn0H.Width = 50
        '
        'TabAnalogFlag
        '
        Me.TabAnalogFlag.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalogFlag.Controls.Add(Me.optAnalogFlagRAM)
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
        'optAnalogFlagRAM
        '
        Me.optAnalogFlagRAM.AutoSize = True
        Me.optAnalogFlagRAM.Location = New System.Drawing.Point(231, 40)
        Me.optAnalogFlagRAM.Name = "optAnalogFlagRAM"
        Me.optAnalogFlagRAM.Size = New System.Drawing.Size(115, 19)
        Me.optAnalogFlagRAM.TabIndex = 201
        Me.optAnalogFlagRAM.Text = "ARM0 ~ ARM255"
        Me.optAnalogFlagRAM.UseVisualStyleBackColor = True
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
        Me.lblFormat2.Location = New System.Drawing.Point(380, 42)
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
        Me.cboFormat2.Location = New System.Drawing.Point(472, 38)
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
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAnalogFlagDisplay.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle94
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
        DataGridViewCellStyle95.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn49.DefaultCellStyle = DataGridViewCellStyle95
        Me.DataGridViewTextBoxColumn49.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn49.Name = "DataGridViewTextBoxColumn49"
        Me.DataGridViewTextBoxColumn49.ReadOnly = True
        Me.DataGridViewTextBoxColumn49.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn49.Width = 47
        '
        'DataGridViewTextBoxColumn50
        '
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle96.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn50.DefaultCellStyle = DataGridViewCellStyle96
        Me.DataGridViewTextBoxColumn50.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn50.Name = "DataGridViewTextBoxColumn50"
        Me.DataGridViewTextBoxColumn50.ReadOnly = True
        Me.DataGridViewTextBoxColumn50.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn50.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn50.Width = 57
        '
        'DataGridViewTextBoxColumn51
        '
        DataGridViewCellStyle97.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn51.DefaultCellStyle = DataGridViewCellStyle97
        Me.DataGridViewTextBoxColumn51.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn51.Name = "DataGridViewTextBoxColumn51"
        Me.DataGridViewTextBoxColumn51.ReadOnly = True
        Me.DataGridViewTextBoxColumn51.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn51.Width = 47
        '
        'DataGridViewTextBoxColumn52
        '
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle98.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn52.DefaultCellStyle = DataGridViewCellStyle98
        Me.DataGridViewTextBoxColumn52.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn52.Name = "DataGridViewTextBoxColumn52"
        Me.DataGridViewTextBoxColumn52.ReadOnly = True
        Me.DataGridViewTextBoxColumn52.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn52.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn52.Width = 57
        '
        'DataGridViewTextBoxColumn53
        '
        DataGridViewCellStyle99.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn53.DefaultCellStyle = DataGridViewCellStyle99
        Me.DataGridViewTextBoxColumn53.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn53.Name = "DataGridViewTextBoxColumn53"
        Me.DataGridViewTextBoxColumn53.ReadOnly = True
        Me.DataGridViewTextBoxColumn53.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn53.Width = 47
        '
        'DataGridViewTextBoxColumn54
        '
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle100.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn54.DefaultCellStyle = DataGridViewCellStyle100
        Me.DataGridViewTextBoxColumn54.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn54.Name = "DataGridViewTextBoxColumn54"
        Me.DataGridViewTextBoxColumn54.ReadOnly = True
        Me.DataGridViewTextBoxColumn54.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn54.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn54.Width = 57
        '
        'DataGridViewTextBoxColumn55
        '
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn55.DefaultCellStyle = DataGridViewCellStyle101
        Me.DataGridViewTextBoxColumn55.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn55.Name = "DataGridViewTextBoxColumn55"
        Me.DataGridViewTextBoxColumn55.ReadOnly = True
        Me.DataGridViewTextBoxColumn55.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn55.Width = 47
        '
        'DataGridViewTextBoxColumn56
        '
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle102.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn56.DefaultCellStyle = DataGridViewCellStyle102
        Me.DataGridViewTextBoxColumn56.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn56.Name = "DataGridViewTextBoxColumn56"
        Me.DataGridViewTextBoxColumn56.ReadOnly = True
        Me.DataGridViewTextBoxColumn56.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn56.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn56.Width = 57
        '
        'DataGridViewTextBoxColumn57
        '
        DataGridViewCellStyle103.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn57.DefaultCellStyle = DataGridViewCellStyle103
        Me.DataGridViewTextBoxColumn57.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn57.Name = "DataGridViewTextBoxColumn57"
        Me.DataGridViewTextBoxColumn57.ReadOnly = True
        Me.DataGridViewTextBoxColumn57.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn57.Width = 47
        '
        'DataGridViewTextBoxColumn58
        '
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle104.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn58.DefaultCellStyle = DataGridViewCellStyle104
        Me.DataGridViewTextBoxColumn58.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn58.Name = "DataGridViewTextBoxColumn58"
        Me.DataGridViewTextBoxColumn58.ReadOnly = True
        Me.DataGridViewTextBoxColumn58.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn58.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn58.Width = 57
        '
        'DataGridViewTextBoxColumn59
        '
        DataGridViewCellStyle105.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn59.DefaultCellStyle = DataGridViewCellStyle105
        Me.DataGridViewTextBoxColumn59.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn59.Name = "DataGridViewTextBoxColumn59"
        Me.DataGridViewTextBoxColumn59.ReadOnly = True
        Me.DataGridViewTextBoxColumn59.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn59.Width = 47
        '
        'DataGridViewTextBoxColumn60
        '
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle106.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn60.DefaultCellStyle = DataGridViewCellStyle106
        Me.DataGridViewTextBoxColumn60.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn60.Name = "DataGridViewTextBoxColumn60"
        Me.DataGridViewTextBoxColumn60.ReadOnly = True
        Me.DataGridViewTextBoxColumn60.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn60.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn60.Width = 57
        '
        'DataGridViewTextBoxColumn61
        '
        DataGridViewCellStyle107.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn61.DefaultCellStyle = DataGridViewCellStyle107
        Me.DataGridViewTextBoxColumn61.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn61.Name = "DataGridViewTextBoxColumn61"
        Me.DataGridViewTextBoxColumn61.ReadOnly = True
        Me.DataGridViewTextBoxColumn61.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn61.Width = 47
        '
        'DataGridViewTextBoxColumn62
        '
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle108.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn62.DefaultCellStyle = DataGridViewCellStyle108
        Me.DataGridViewTextBoxColumn62.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn62.Name = "DataGridViewTextBoxColumn62"
        Me.DataGridViewTextBoxColumn62.ReadOnly = True
        Me.DataGridViewTextBoxColumn62.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn62.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn62.Width = 57
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle109.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle109
        Me.DataGridViewTextBoxColumn63.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn63.Width = 47
        '
        'DataGridViewTextBoxColumn64
        '
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle110.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn64.DefaultCellStyle = DataGridViewCellStyle110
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
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsAFlagRAM)
        Me.TabCateAllTags.Controls.Add(Me.GridTagAFlagRAM)
        Me.TabCateAllTags.Controls.Add(Me.lblAllTagsDFlagRM)
        Me.TabCateAllTags.Controls.Add(Me.GridTagDFlagRM)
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
        Me.TabCateAllTags.Size = New System.Drawing.Size(1152, 495)
        Me.TabCateAllTags.TabIndex = 4
        Me.TabCateAllTags.Text = "By Category"
        '
        'lblAllTagsAFlagRAM
        '
        Me.lblAllTagsAFlagRAM.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAFlagRAM.Location = New System.Drawing.Point(976, 300)
        Me.lblAllTagsAFlagRAM.Name = "lblAllTagsAFlagRAM"
        Me.lblAllTagsAFlagRAM.Size = New System.Drawing.Size(120, 15)
        Me.lblAllTagsAFlagRAM.TabIndex = 209
        Me.lblAllTagsAFlagRAM.Text = "Analog Flag (RAM)"
        Me.lblAllTagsAFlagRAM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridTagAFlagRAM
        '
        Me.GridTagAFlagRAM.AllowUserToAddRows = False
        Me.GridTagAFlagRAM.AllowUserToDeleteRows = False
        Me.GridTagAFlagRAM.AllowUserToResizeColumns = False
        Me.GridTagAFlagRAM.AllowUserToResizeRows = False
        Me.GridTagAFlagRAM.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle111.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAFlagRAM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle111
        Me.GridTagAFlagRAM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAFlagRAM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32})
        Me.GridTagAFlagRAM.Location = New System.Drawing.Point(976, 320)
        Me.GridTagAFlagRAM.MultiSelect = False
        Me.GridTagAFlagRAM.Name = "GridTagAFlagRAM"
        Me.GridTagAFlagRAM.ReadOnly = True
        Me.GridTagAFlagRAM.RowHeadersVisible = False
        Me.GridTagAFlagRAM.RowTemplate.Height = 20
        Me.GridTagAFlagRAM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAFlagRAM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAFlagRAM.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAFlagRAM.TabIndex = 208
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        Me.DataGridViewTextBoxColumn29.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn29.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn29.Width = 50
        '
        'DataGridViewTextBoxColumn30
        '
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DataGridViewTextBoxColumn30.DefaultCellStyle = DataGridViewCellStyle112
        Me.DataGridViewTextBoxColumn30.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        Me.DataGridViewTextBoxColumn30.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn30.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn30.Width = 45
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.HeaderText = "Alias"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        Me.DataGridViewTextBoxColumn31.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn31.Width = 230
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        Me.DataGridViewTextBoxColumn32.Width = 50
        '
        'lblAllTagsDFlagRM
        '
        Me.lblAllTagsDFlagRM.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDFlagRM.Location = New System.Drawing.Point(976, 53)
        Me.lblAllTagsDFlagRM.Name = "lblAllTagsDFlagRM"
        Me.lblAllTagsDFlagRM.Size = New System.Drawing.Size(110, 15)
        Me.lblAllTagsDFlagRM.TabIndex = 207
    End Sub

End Class
