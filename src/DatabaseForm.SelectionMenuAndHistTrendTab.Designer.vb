Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        Me.cboDBMinFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboDBMinFrom.Location = New System.Drawing.Point(252, 17)
        Me.cboDBMinFrom.Name = "cboDBMinFrom"
        Me.cboDBMinFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMinFrom.TabIndex = 13
        '
        'cboDBHourFrom
        '
        Me.cboDBHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBHourFrom.FormattingEnabled = True
        Me.cboDBHourFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboDBHourFrom.Location = New System.Drawing.Point(197, 17)
        Me.cboDBHourFrom.Name = "cboDBHourFrom"
        Me.cboDBHourFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBHourFrom.TabIndex = 12
        '
        'cboDBDayFrom
        '
        Me.cboDBDayFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBDayFrom.FormattingEnabled = True
        Me.cboDBDayFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDBDayFrom.Location = New System.Drawing.Point(126, 17)
        Me.cboDBDayFrom.Name = "cboDBDayFrom"
        Me.cboDBDayFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBDayFrom.TabIndex = 9
        '
        'cboDBMonthFrom
        '
        Me.cboDBMonthFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMonthFrom.FormattingEnabled = True
        Me.cboDBMonthFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboDBMonthFrom.Location = New System.Drawing.Point(71, 17)
        Me.cboDBMonthFrom.Name = "cboDBMonthFrom"
        Me.cboDBMonthFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMonthFrom.TabIndex = 8
        '
        'cboDBYearFrom
        '
        Me.cboDBYearFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBYearFrom.FormattingEnabled = True
        Me.cboDBYearFrom.Location = New System.Drawing.Point(6, 17)
        Me.cboDBYearFrom.Name = "cboDBYearFrom"
        Me.cboDBYearFrom.Size = New System.Drawing.Size(61, 23)
        Me.cboDBYearFrom.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(180, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "~"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSelection})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1191, 24)
        Me.MenuStrip1.TabIndex = 110
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuSelection
        '
        Me.MenuSelection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemSysInfo, Me.ToolStripSeparator1, Me.ItemDigital, Me.ToolStripSeparator9, Me.ItemAnalog})
        Me.MenuSelection.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuSelection.ForeColor = System.Drawing.Color.Black
        Me.MenuSelection.Name = "MenuSelection"
        Me.MenuSelection.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuSelection.Size = New System.Drawing.Size(113, 20)
        Me.MenuSelection.Text = "Item Selection(&S)"
        '
        'ItemSysInfo
        '
        Me.ItemSysInfo.Name = "ItemSysInfo"
        Me.ItemSysInfo.Size = New System.Drawing.Size(180, 22)
        Me.ItemSysInfo.Text = "System Information"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'ItemDigital
        '
        Me.ItemDigital.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemDIO, Me.ToolStripSeparator2, Me.ItemDFlag, Me.ToolStripSeparator3, Me.ItemMisc})
        Me.ItemDigital.Name = "ItemDigital"
        Me.ItemDigital.Size = New System.Drawing.Size(180, 22)
        Me.ItemDigital.Text = "Digital"
        '
        'ItemDIO
        '
        Me.ItemDIO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemI1, Me.ItemI2, Me.ItemI3, Me.ItemI4, Me.ToolStripSeparator4, Me.ItemO1, Me.ItemO2, Me.ToolStripSeparator5, Me.ItemIFOn1, Me.ItemIFOn2, Me.ItemIFOn3, Me.ItemIFOn4, Me.ToolStripSeparator6, Me.ItemIFOff1, Me.ItemIFOff2, Me.ItemIFOff3, Me.ItemIFOff4, Me.ToolStripSeparator7, Me.ItemOFOn1, Me.ItemOFOn2, Me.ToolStripSeparator8, Me.ItemOFOff1, Me.ItemOFOff2})
        Me.ItemDIO.Name = "ItemDIO"
        Me.ItemDIO.Size = New System.Drawing.Size(146, 22)
        Me.ItemDIO.Text = "Input / Output"
        '
        'ItemI1
        '
        Me.ItemI1.Name = "ItemI1"
        Me.ItemI1.Size = New System.Drawing.Size(222, 22)
        Me.ItemI1.Text = "Input (0 ~ 63)"
        '
        'ItemI2
        '
        Me.ItemI2.Name = "ItemI2"
        Me.ItemI2.Size = New System.Drawing.Size(222, 22)
        Me.ItemI2.Text = "Input (64 ~ 127)"
        '
        'ItemI3
        '
        Me.ItemI3.Name = "ItemI3"
        Me.ItemI3.Size = New System.Drawing.Size(222, 22)
        Me.ItemI3.Text = "Input (128 ~ 191)"
        '
        'ItemI4
        '
        Me.ItemI4.Name = "ItemI4"
        Me.ItemI4.Size = New System.Drawing.Size(222, 22)
        Me.ItemI4.Text = "Input (192 ~ 255)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(219, 6)
        '
        'ItemO1
        '
        Me.ItemO1.Name = "ItemO1"
        Me.ItemO1.Size = New System.Drawing.Size(222, 22)
        Me.ItemO1.Text = "Output (0 ~ 63)"
        '
        'ItemO2
        '
        Me.ItemO2.Name = "ItemO2"
        Me.ItemO2.Size = New System.Drawing.Size(222, 22)
        Me.ItemO2.Text = "Output (64 ~ 127)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(219, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'ItemIFOn1
        '
        Me.ItemIFOn1.Name = "ItemIFOn1"
        Me.ItemIFOn1.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOn1.Text = "Input Force On (0 ~ 63)"
        Me.ItemIFOn1.Visible = False
        '
        'ItemIFOn2
        '
        Me.ItemIFOn2.Name = "ItemIFOn2"
        Me.ItemIFOn2.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOn2.Text = "Input Force On (64 ~ 127)"
        Me.ItemIFOn2.Visible = False
        '
        'ItemIFOn3
        '
        Me.ItemIFOn3.Name = "ItemIFOn3"
        Me.ItemIFOn3.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOn3.Text = "Input Force On (128 ~ 191)"
        Me.ItemIFOn3.Visible = False
        '
        'ItemIFOn4
        '
        Me.ItemIFOn4.Name = "ItemIFOn4"
        Me.ItemIFOn4.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOn4.Text = "Input Force On (192 ~ 255)"
        Me.ItemIFOn4.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(219, 6)
        Me.ToolStripSeparator6.Visible = False
        '
        'ItemIFOff1
        '
        Me.ItemIFOff1.Name = "ItemIFOff1"
        Me.ItemIFOff1.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOff1.Text = "Input Force Off (0 ~ 63)"
        Me.ItemIFOff1.Visible = False
        '
        'ItemIFOff2
        '
        Me.ItemIFOff2.Name = "ItemIFOff2"
        Me.ItemIFOff2.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOff2.Text = "Input Force Off (64 ~ 127)"
        Me.ItemIFOff2.Visible = False
        '
        'ItemIFOff3
        '
        Me.ItemIFOff3.Name = "ItemIFOff3"
        Me.ItemIFOff3.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOff3.Text = "Input Force Off (128 ~ 191)"
        Me.ItemIFOff3.Visible = False
        '
        'ItemIFOff4
        '
        Me.ItemIFOff4.Name = "ItemIFOff4"
        Me.ItemIFOff4.Size = New System.Drawing.Size(222, 22)
        Me.ItemIFOff4.Text = "Input Force Off (192 ~ 255)"
        Me.ItemIFOff4.Visible = False
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(219, 6)
        Me.ToolStripSeparator7.Visible = False
        '
        'ItemOFOn1
        '
        Me.ItemOFOn1.Name = "ItemOFOn1"
        Me.ItemOFOn1.Size = New System.Drawing.Size(222, 22)
        Me.ItemOFOn1.Text = "Output Force On (0 ~ 63)"
        Me.ItemOFOn1.Visible = False
        '
        'ItemOFOn2
        '
        Me.ItemOFOn2.Name = "ItemOFOn2"
        Me.ItemOFOn2.Size = New System.Drawing.Size(222, 22)
        Me.ItemOFOn2.Text = "Output Force On (64 ~ 127)"
        Me.ItemOFOn2.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(219, 6)
        Me.ToolStripSeparator8.Visible = False
        '
        'ItemOFOff1
        '
        Me.ItemOFOff1.Name = "ItemOFOff1"
        Me.ItemOFOff1.Size = New System.Drawing.Size(222, 22)
        Me.ItemOFOff1.Text = "Output Force Off (0 ~ 63)"
        Me.ItemOFOff1.Visible = False
        '
        'ItemOFOff2
        '
        Me.ItemOFOff2.Name = "ItemOFOff2"
        Me.ItemOFOff2.Size = New System.Drawing.Size(222, 22)
        Me.ItemOFOff2.Text = "Output Force Off (64 ~ 127)"
        Me.ItemOFOff2.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(143, 6)
        '
        'ItemDFlag
        '
        Me.ItemDFlag.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemM1, Me.ItemM2, Me.ItemM3, Me.ItemM4, Me.ItemM5, Me.ItemM6, Me.ItemM7, Me.ItemM8})
        Me.ItemDFlag.Name = "ItemDFlag"
        Me.ItemDFlag.Size = New System.Drawing.Size(146, 22)
        Me.ItemDFlag.Text = "Flag"
        '
        'ItemM1
        '
        Me.ItemM1.Name = "ItemM1"
        Me.ItemM1.Size = New System.Drawing.Size(164, 22)
        Me.ItemM1.Text = "Flag (0 ~ 63)"
        '
        'ItemM2
        '
        Me.ItemM2.Name = "ItemM2"
        Me.ItemM2.Size = New System.Drawing.Size(164, 22)
        Me.ItemM2.Text = "Flag (64 ~ 127)"
        '
        'ItemM3
        '
        Me.ItemM3.Name = "ItemM3"
        Me.ItemM3.Size = New System.Drawing.Size(164, 22)
        Me.ItemM3.Text = "Flag (128 ~ 191)"
        '
        'ItemM4
        '
        Me.ItemM4.Name = "ItemM4"
        Me.ItemM4.Size = New System.Drawing.Size(164, 22)
        Me.ItemM4.Text = "Flag (192 ~ 255)"
        '
        'ItemM5
        '
        Me.ItemM5.Name = "ItemM5"
        Me.ItemM5.Size = New System.Drawing.Size(164, 22)
        Me.ItemM5.Text = "Flag (256 ~ 319)"
        '
        'ItemM6
        '
        Me.ItemM6.Name = "ItemM6"
        Me.ItemM6.Size = New System.Drawing.Size(164, 22)
        Me.ItemM6.Text = "Flag (320 ~ 383)"
        '
        'ItemM7
        '
        Me.ItemM7.Name = "ItemM7"
        Me.ItemM7.Size = New System.Drawing.Size(164, 22)
        Me.ItemM7.Text = "Flag (384 ~ 447)"
        '
        'ItemM8
        '
        Me.ItemM8.Name = "ItemM8"
        Me.ItemM8.Size = New System.Drawing.Size(164, 22)
        Me.ItemM8.Text = "Flag (448 ~ 511)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(143, 6)
        '
        'ItemMisc
        '
        Me.ItemMisc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemShiftRegisters})
        Me.ItemMisc.Name = "ItemMisc"
        Me.ItemMisc.Size = New System.Drawing.Size(146, 22)
        Me.ItemMisc.Text = "Misc"
        '
        'ItemShiftRegisters
        '
        Me.ItemShiftRegisters.Name = "ItemShiftRegisters"
        Me.ItemShiftRegisters.Size = New System.Drawing.Size(155, 22)
        Me.ItemShiftRegisters.Text = "Shift Registers"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(177, 6)
        '
        'ItemAnalog
        '
        Me.ItemAnalog.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemAIO, Me.ToolStripSeparator11, Me.ItemAFlag})
        Me.ItemAnalog.Name = "ItemAnalog"
        Me.ItemAnalog.Size = New System.Drawing.Size(180, 22)
        Me.ItemAnalog.Text = "Analog"
        '
        'ItemAIO
        '
        Me.ItemAIO.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemAI, Me.ToolStripSeparator12, Me.ItemAO})
        Me.ItemAIO.Name = "ItemAIO"
        Me.ItemAIO.Size = New System.Drawing.Size(146, 22)
        Me.ItemAIO.Text = "Input / Output"
        '
        'ItemAI
        '
        Me.ItemAI.Name = "ItemAI"
        Me.ItemAI.Size = New System.Drawing.Size(155, 22)
        Me.ItemAI.Text = "Input (0 ~ 63)"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(152, 6)
        '
        'ItemAO
        '
        Me.ItemAO.Name = "ItemAO"
        Me.ItemAO.Size = New System.Drawing.Size(155, 22)
        Me.ItemAO.Text = "Output (0 ~ 31)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(143, 6)
        '
        'ItemAFlag
        '
        Me.ItemAFlag.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemAM1, Me.ItemAM2, Me.ItemAM3, Me.ItemAM4, Me.ItemAM5, Me.ItemAM6, Me.ItemAM7, Me.ItemAM8})
        Me.ItemAFlag.Name = "ItemAFlag"
        Me.ItemAFlag.Size = New System.Drawing.Size(146, 22)
        Me.ItemAFlag.Text = "Flag"
        '
        'ItemAM1
        '
        Me.ItemAM1.Name = "ItemAM1"
        Me.ItemAM1.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM1.Text = "Flag (0 ~ 63)"
        '
        'ItemAM2
        '
        Me.ItemAM2.Name = "ItemAM2"
        Me.ItemAM2.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM2.Text = "Flag (64 ~ 127)"
        '
        'ItemAM3
        '
        Me.ItemAM3.Name = "ItemAM3"
        Me.ItemAM3.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM3.Text = "Flag (128 ~ 191)"
        '
        'ItemAM4
        '
        Me.ItemAM4.Name = "ItemAM4"
        Me.ItemAM4.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM4.Text = "Flag (192 ~ 255)"
        '
        'ItemAM5
        '
        Me.ItemAM5.Name = "ItemAM5"
        Me.ItemAM5.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM5.Text = "Flag (256 ~ 319)"
        '
        'ItemAM6
        '
        Me.ItemAM6.Name = "ItemAM6"
        Me.ItemAM6.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM6.Text = "Flag (320 ~ 383)"
        '
        'ItemAM7
        '
        Me.ItemAM7.Name = "ItemAM7"
        Me.ItemAM7.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM7.Text = "Flag (384 ~ 447)"
        '
        'ItemAM8
        '
        Me.ItemAM8.Name = "ItemAM8"
        Me.ItemAM8.Size = New System.Drawing.Size(164, 22)
        Me.ItemAM8.Text = "Flag (448 ~ 511)"
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.ForeColor = System.Drawing.Color.Blue
        Me.lblRecords.Location = New System.Drawing.Point(145, 135)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(78, 14)
        Me.lblRecords.TabIndex = 94
        Me.lblRecords.Text = "Records : 0 / 0"
        Me.lblRecords.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabHistTrend
        '
        Me.TabHistTrend.BackColor = System.Drawing.SystemColors.Control
        Me.TabHistTrend.Controls.Add(Me.PictureBox1)
        Me.TabHistTrend.Controls.Add(Me.AxChartSpace1)
        Me.TabHistTrend.Controls.Add(Me.GroupBox14)
        Me.TabHistTrend.Controls.Add(Me.GroupBox11)
        Me.TabHistTrend.Controls.Add(Me.GroupBox12)
        Me.TabHistTrend.Controls.Add(Me.GroupBox13)
        Me.TabHistTrend.Controls.Add(Me.GroupBox10)
        Me.TabHistTrend.Controls.Add(Me.GroupBox23)
        Me.TabHistTrend.Controls.Add(Me.GroupBox22)
        Me.TabHistTrend.Controls.Add(Me.GroupBox17)
        Me.TabHistTrend.Controls.Add(Me.GroupBox18)
        Me.TabHistTrend.Controls.Add(Me.GroupBox19)
        Me.TabHistTrend.Controls.Add(Me.GroupBox20)
        Me.TabHistTrend.Controls.Add(Me.GroupBox21)
        Me.TabHistTrend.Location = New System.Drawing.Point(4, 22)
        Me.TabHistTrend.Name = "TabHistTrend"
        Me.TabHistTrend.Size = New System.Drawing.Size(1197, 618)
        Me.TabHistTrend.TabIndex = 2
        Me.TabHistTrend.Text = "Historical Trends"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Location = New System.Drawing.Point(76, 243)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(221, 137)
        Me.PictureBox1.TabIndex = 113
        Me.PictureBox1.TabStop = False
        '
        'AxChartSpace1
        '
        Me.AxChartSpace1.DataSource = Nothing
        Me.AxChartSpace1.Enabled = True
        Me.AxChartSpace1.Location = New System.Drawing.Point(9, 205)
        Me.AxChartSpace1.Name = "AxChartSpace1"
        Me.AxChartSpace1.OcxState = CType(resources.GetObject("AxChartSpace1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartSpace1.Size = New System.Drawing.Size(576, 384)
        Me.AxChartSpace1.TabIndex = 120
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cboFirmware)
        Me.GroupBox14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(9, 62)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox14.TabIndex = 119
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = " Firmware "
        '
        'cboFirmware
        '
        Me.cboFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFirmware.FormattingEnabled = True
        Me.cboFirmware.Location = New System.Drawing.Point(6, 17)
        Me.cboFirmware.Name = "cboFirmware"
        Me.cboFirmware.Size = New System.Drawing.Size(65, 23)
        Me.cboFirmware.TabIndex = 10
        Me.cboFirmware.Text = "*"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cboProtocol)
        Me.GroupBox11.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.Location = New System.Drawing.Point(638, 62)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(73, 46)
        Me.GroupBox11.TabIndex = 117
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Protocol "
        '
        'cboProtocol
        '
        Me.cboProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"*", "RTU", "ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(6, 17)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(61, 23)
        Me.cboProtocol.TabIndex = 10
        Me.cboProtocol.Text = "*"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.cboSettings)
        Me.GroupBox12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(520, 62)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(114, 46)
        Me.GroupBox12.TabIndex = 116
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = " Settings "
        '
        'cboSettings
        '
        Me.cboSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSettings.FormattingEnabled = True
        Me.cboSettings.Items.AddRange(New Object() {"*", "Others"})
        Me.cboSettings.Location = New System.Drawing.Point(6, 17)
        Me.cboSettings.Name = "cboSettings"
        Me.cboSettings.Size = New System.Drawing.Size(102, 23)
        Me.cboSettings.TabIndex = 10
        Me.cboSettings.Text = "*"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cboStatus)
        Me.GroupBox13.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(400, 62)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(116, 46)
        Me.GroupBox13.TabIndex = 115
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = " Status "
        '
        'cboStatus
        '
        Me.cboStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Items.AddRange(New Object() {"*", "Polling", "Disconnected"})
        Me.cboStatus.Location = New System.Drawing.Point(6, 17)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(104, 23)
        Me.cboStatus.TabIndex = 10
        Me.cboStatus.Text = "*"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.cmdPaint)
        Me.GroupBox10.Controls.Add(Me.optLine)
        Me.GroupBox10.Controls.Add(Me.optColumn)
        Me.GroupBox10.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(717, 10)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(120, 98)
        Me.GroupBox10.TabIndex = 114
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = " Type / Paint "
        '
        'optLine
        '
        Me.optLine.AutoSize = True
        Me.optLine.Checked = True
        Me.optLine.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLine.Location = New System.Drawing.Point(9, 30)
        Me.optLine.Name = "optLine"
        Me.optLine.Size = New System.Drawing.Size(46, 19)
        Me.optLine.TabIndex = 126
        Me.optLine.TabStop = True
        Me.optLine.Text = "Line"
        Me.optLine.UseVisualStyleBackColor = True
        '
        'optColumn
        '
        Me.optColumn.AutoSize = True
        Me.optColumn.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optColumn.Location = New System.Drawing.Point(9, 58)
        Me.optColumn.Name = "optColumn"
        Me.optColumn.Size = New System.Drawing.Size(63, 19)
        Me.optColumn.TabIndex = 125
        Me.optColumn.Text = "Column"
        Me.optColumn.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.cboSNum)
        Me.GroupBox23.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.Location = New System.Drawing.Point(90, 62)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(230, 46)
        Me.GroupBox23.TabIndex = 109
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = " Serial Number "
        '
        'cboSNum
        '
        Me.cboSNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSNum.FormattingEnabled = True
        Me.cboSNum.Location = New System.Drawing.Point(6, 17)
        Me.cboSNum.Name = "cboSNum"
        Me.cboSNum.Size = New System.Drawing.Size(218, 23)
        Me.cboSNum.TabIndex = 10
        Me.cboSNum.Text = "*"
        '
        'GroupBox22
        '
        Me.GroupBox22.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo08)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo07)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo06)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo05)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo04)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo03)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo02)
        Me.GroupBox22.Controls.Add(Me.cmdTagInfo01)
        Me.GroupBox22.Controls.Add(Me.cmdSetPens)
        Me.GroupBox22.Controls.Add(Me.lblPen8)
        Me.GroupBox22.Controls.Add(Me.lblPen7)
        Me.GroupBox22.Controls.Add(Me.lblPen6)
        Me.GroupBox22.Controls.Add(Me.lblPen5)
        Me.GroupBox22.Controls.Add(Me.lblPen4)
        Me.GroupBox22.Controls.Add(Me.lblPen3)
        Me.GroupBox22.Controls.Add(Me.lblPen2)
        Me.GroupBox22.Controls.Add(Me.lblPen1)
        Me.GroupBox22.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(445, 114)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(392, 71)
        Me.GroupBox22.TabIndex = 104
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = " Analog Tags "
        '
        'lblPen8
        '
        Me.lblPen8.BackColor = System.Drawing.Color.White
        Me.lblPen8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen8.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPen8.Location = New System.Drawing.Point(295, 46)
        Me.lblPen8.Name = "lblPen8"
        Me.lblPen8.Size = New System.Drawing.Size(58, 15)
        Me.lblPen8.TabIndex = 113
        '
        'lblPen7
        '
        Me.lblPen7.BackColor = System.Drawing.Color.White
        Me.lblPen7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen7.ForeColor = System.Drawing.Color.Magenta
        Me.lblPen7.Location = New System.Drawing.Point(207, 46)
        Me.lblPen7.Name = "lblPen7"
        Me.lblPen7.Size = New System.Drawing.Size(58, 15)
        Me.lblPen7.TabIndex = 112
        '
        'lblPen6
        '
        Me.lblPen6.BackColor = System.Drawing.Color.White
        Me.lblPen6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen6.ForeColor = System.Drawing.Color.Orange
        Me.lblPen6.Location = New System.Drawing.Point(119, 46)
        Me.lblPen6.Name = "lblPen6"
        Me.lblPen6.Size = New System.Drawing.Size(58, 15)
        Me.lblPen6.TabIndex = 111
        '
        'lblPen5
        '
        Me.lblPen5.BackColor = System.Drawing.Color.White
        Me.lblPen5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen5.ForeColor = System.Drawing.Color.BlueViolet
        Me.lblPen5.Location = New System.Drawing.Point(31, 46)
        Me.lblPen5.Name = "lblPen5"
        Me.lblPen5.Size = New System.Drawing.Size(58, 15)
        Me.lblPen5.TabIndex = 110
        '
        'lblPen4
        '
        Me.lblPen4.BackColor = System.Drawing.Color.White
        Me.lblPen4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen4.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblPen4.Location = New System.Drawing.Point(295, 21)
        Me.lblPen4.Name = "lblPen4"
        Me.lblPen4.Size = New System.Drawing.Size(58, 15)
        Me.lblPen4.TabIndex = 109
        '
        'lblPen3
        '
        Me.lblPen3.BackColor = System.Drawing.Color.White
        Me.lblPen3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen3.ForeColor = System.Drawing.Color.Red
        Me.lblPen3.Location = New System.Drawing.Point(207, 21)
        Me.lblPen3.Name = "lblPen3"
        Me.lblPen3.Size = New System.Drawing.Size(58, 15)
        Me.lblPen3.TabIndex = 108
        '
        'lblPen2
        '
        Me.lblPen2.BackColor = System.Drawing.Color.White
        Me.lblPen2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen2.ForeColor = System.Drawing.Color.DarkRed
        Me.lblPen2.Location = New System.Drawing.Point(119, 21)
        Me.lblPen2.Name = "lblPen2"
        Me.lblPen2.Size = New System.Drawing.Size(58, 15)
        Me.lblPen2.TabIndex = 107
        '
        'lblPen1
        '
        Me.lblPen1.BackColor = System.Drawing.Color.White
        Me.lblPen1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPen1.ForeColor = System.Drawing.Color.Blue
        Me.lblPen1.Location = New System.Drawing.Point(31, 21)
        Me.lblPen1.Name = "lblPen1"
        Me.lblPen1.Size = New System.Drawing.Size(58, 15)
        Me.lblPen1.TabIndex = 106
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.lblDisplay)
        Me.GroupBox17.Controls.Add(Me.Length120Option)
        Me.GroupBox17.Controls.Add(Me.Length90Option)
        Me.GroupBox17.Controls.Add(Me.Length60Option)
        Me.GroupBox17.Controls.Add(Me.Label7)
        Me.GroupBox17.Controls.Add(Me.Length30Option)
        Me.GroupBox17.Controls.Add(Me.hscDisplay)
        Me.GroupBox17.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(9, 114)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(430, 71)
        Me.GroupBox17.TabIndex = 102
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = " Trends Information  "
        '
        'lblDisplay
        '
        Me.lblDisplay.AutoSize = True
        Me.lblDisplay.Location = New System.Drawing.Point(194, 46)
        Me.lblDisplay.Name = "lblDisplay"
        Me.lblDisplay.Size = New System.Drawing.Size(102, 15)
        Me.lblDisplay.TabIndex = 101
        Me.lblDisplay.Text = "Records displayed :"
        Me.lblDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Length120Option
        '
        Me.Length120Option.AutoSize = True
        Me.Length120Option.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Length120Option.Location = New System.Drawing.Point(325, 19)
        Me.Length120Option.Name = "Length120Option"
        Me.Length120Option.Size = New System.Drawing.Size(43, 19)
        Me.Length120Option.TabIndex = 100
        Me.Length120Option.Text = "120"
        Me.Length120Option.UseVisualStyleBackColor = True
        '
        'Length90Option
        '
        Me.Length90Option.AutoSize = True
        Me.Length90Option.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Length90Option.Location = New System.Drawing.Point(286, 19)
        Me.Length90Option.Name = "Length90Option"
        Me.Length90Option.Size = New System.Drawing.Size(37, 19)
        Me.Length90Option.TabIndex = 99
        Me.Length90Option.Text = "90"
        Me.Length90Option.UseVisualStyleBackColor = True
        '
        'Length60Option
        '
        Me.Length60Option.AutoSize = True
        Me.Length60Option.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Length60Option.Location = New System.Drawing.Point(247, 19)
        Me.Length60Option.Name = "Length60Option"
        Me.Length60Option.Size = New System.Drawing.Size(37, 19)
        Me.Length60Option.TabIndex = 98
        Me.Length60Option.Text = "60"
        Me.Length60Option.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(7, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(193, 15)
        Me.Label7.TabIndex = 97
        Me.Label7.Text = "The number of records to be displayed"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Length30Option
        '
        Me.Length30Option.AutoSize = True
        Me.Length30Option.Checked = True
        Me.Length30Option.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Length30Option.Location = New System.Drawing.Point(208, 19)
        Me.Length30Option.Name = "Length30Option"
        Me.Length30Option.Size = New System.Drawing.Size(37, 19)
        Me.Length30Option.TabIndex = 96
        Me.Length30Option.TabStop = True
        Me.Length30Option.Text = "30"
        Me.Length30Option.UseVisualStyleBackColor = True
        '
        'hscDisplay
        '
        Me.hscDisplay.Location = New System.Drawing.Point(9, 44)
        Me.hscDisplay.Name = "hscDisplay"
        Me.hscDisplay.Size = New System.Drawing.Size(178, 18)
        Me.hscDisplay.TabIndex = 95
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.cboID)
        Me.GroupBox18.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(324, 62)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox18.TabIndex = 101
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = " ID "
        '
        'cboID
        '
        Me.cboID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboID.FormattingEnabled = True
        Me.cboID.Location = New System.Drawing.Point(6, 17)
        Me.cboID.Name = "cboID"
        Me.cboID.Size = New System.Drawing.Size(60, 23)
        Me.cboID.TabIndex = 10
        Me.cboID.Text = "*"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.cboCOM)
        Me.GroupBox19.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(638, 10)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox19.TabIndex = 100
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = " COM "
        '
        'cboCOM
        '
        Me.cboCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCOM.FormattingEnabled = True
        Me.cboCOM.Location = New System.Drawing.Point(6, 17)
        Me.cboCOM.Name = "cboCOM"
        Me.cboCOM.Size = New System.Drawing.Size(60, 23)
        Me.cboCOM.TabIndex = 10
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.cboHourTo)
        Me.GroupBox20.Controls.Add(Me.Label9)
        Me.GroupBox20.Controls.Add(Me.cboDayTo)
        Me.GroupBox20.Controls.Add(Me.cboMonthTo)
        Me.GroupBox20.Controls.Add(Me.cboYearTo)
        Me.GroupBox20.Controls.Add(Me.cboMinTo)
        Me.GroupBox20.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(324, 10)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox20.TabIndex = 99
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = " To (yyyy-mm-dd) + (hh-mm) "
        '
        'cboHourTo
        '
        Me.cboHourTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHourTo.FormattingEnabled = True
        Me.cboHourTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboHourTo.Location = New System.Drawing.Point(197, 17)
        Me.cboHourTo.Name = "cboHourTo"
        Me.cboHourTo.Size = New System.Drawing.Size(51, 23)
        Me.cboHourTo.TabIndex = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label9.Location = New System.Drawing.Point(180, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 15)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "~"
        '
        'cboDayTo
        '
        Me.cboDayTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDayTo.FormattingEnabled = True
        Me.cboDayTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDayTo.Location = New System.Drawing.Point(126, 17)
        Me.cboDayTo.Name = "cboDayTo"
        Me.cboDayTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDayTo.TabIndex = 16
        '
        'cboMonthTo
        '
        Me.cboMonthTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonthTo.FormattingEnabled = True
        Me.cboMonthTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboMonthTo.Location = New System.Drawing.Point(71, 17)
        Me.cboMonthTo.Name = "cboMonthTo"
        Me.cboMonthTo.Size = New System.Drawing.Size(51, 23)
        Me.cboMonthTo.TabIndex = 15
        '
        'cboYearTo
        '
        Me.cboYearTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYearTo.FormattingEnabled = True
        Me.cboYearTo.Location = New System.Drawing.Point(6, 17)
        Me.cboYearTo.Name = "cboYearTo"
        Me.cboYearTo.Size = New System.Drawing.Size(61, 23)
        Me.cboYearTo.TabIndex = 14
        '
        'cboMinTo
        '
        Me.cboMinTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMinTo.FormattingEnabled = True
        Me.cboMinTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboMinTo.Location = New System.Drawing.Point(252, 17)
        Me.cboMinTo.Name = "cboMinTo"
        Me.cboMinTo.Size = New System.Drawing.Size(51, 23)
        Me.cboMinTo.TabIndex = 13
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.cboHourFrom)
        Me.GroupBox21.Controls.Add(Me.Label10)
        Me.GroupBox21.Controls.Add(Me.cboMinFrom)
        Me.GroupBox21.Controls.Add(Me.cboDayFrom)
        Me.GroupBox21.Controls.Add(Me.cboMonthFrom)
        Me.GroupBox21.Controls.Add(Me.cboYearFrom)
        Me.GroupBox21.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox21.TabIndex = 98
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = " From (yyyy-mm-dd) + (hh-mm) "
        '
        'cboHourFrom
        '
        Me.cboHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHourFrom.FormattingEnabled = True
        Me.cboHourFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboHourFrom.Location = New System.Drawing.Point(197, 17)
    End Sub

End Class
