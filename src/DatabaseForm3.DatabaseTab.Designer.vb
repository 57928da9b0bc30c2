Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
        '
        'ItemDigital
        '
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
        Me.ItemDFlag.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemM1, Me.ItemM2, Me.ItemM3, Me.ItemM4, Me.ItemM5, Me.ItemM6, Me.ItemM7, Me.ItemM8, Me.ItemM9, Me.ItemM10, Me.ItemM11, Me.ItemM12})
        Me.ItemDFlag.Name = "ItemDFlag"
        Me.ItemDFlag.Size = New System.Drawing.Size(146, 22)
        Me.ItemDFlag.Text = "Flag"
        '
        'ItemM1
        '
        Me.ItemM1.Name = "ItemM1"
        Me.ItemM1.Size = New System.Drawing.Size(200, 22)
        Me.ItemM1.Text = "Flag (0 ~ 63)"
        '
        'ItemM2
        '
        Me.ItemM2.Name = "ItemM2"
        Me.ItemM2.Size = New System.Drawing.Size(200, 22)
        Me.ItemM2.Text = "Flag (64 ~ 127)"
        '
        'ItemM3
        '
        Me.ItemM3.Name = "ItemM3"
        Me.ItemM3.Size = New System.Drawing.Size(200, 22)
        Me.ItemM3.Text = "Flag (128 ~ 191)"
        '
        'ItemM4
        '
        Me.ItemM4.Name = "ItemM4"
        Me.ItemM4.Size = New System.Drawing.Size(200, 22)
        Me.ItemM4.Text = "Flag (192 ~ 255)"
        '
        'ItemM5
        '
        Me.ItemM5.Name = "ItemM5"
        Me.ItemM5.Size = New System.Drawing.Size(200, 22)
        Me.ItemM5.Text = "Flag (256 ~ 319)"
        '
        'ItemM6
        '
        Me.ItemM6.Name = "ItemM6"
        Me.ItemM6.Size = New System.Drawing.Size(200, 22)
        Me.ItemM6.Text = "Flag (320 ~ 383)"
        '
        'ItemM7
        '
        Me.ItemM7.Name = "ItemM7"
        Me.ItemM7.Size = New System.Drawing.Size(200, 22)
        Me.ItemM7.Text = "Flag (384 ~ 447)"
        '
        'ItemM8
        '
        Me.ItemM8.Name = "ItemM8"
        Me.ItemM8.Size = New System.Drawing.Size(200, 22)
        Me.ItemM8.Text = "Flag (448 ~ 511)"
        '
        'ItemM9
        '
        Me.ItemM9.Name = "ItemM9"
        Me.ItemM9.Size = New System.Drawing.Size(200, 22)
        Me.ItemM9.Text = "Flag (RM0 ~ RM63)"
        '
        'ItemM10
        '
        Me.ItemM10.Name = "ItemM10"
        Me.ItemM10.Size = New System.Drawing.Size(200, 22)
        Me.ItemM10.Text = "Flag (RM64 ~ RM127)"
        '
        'ItemM11
        '
        Me.ItemM11.Name = "ItemM11"
        Me.ItemM11.Size = New System.Drawing.Size(200, 22)
        Me.ItemM11.Text = "Flag (RM128 ~ RM191)"
        '
        'ItemM12
        '
        Me.ItemM12.Name = "ItemM12"
        Me.ItemM12.Size = New System.Drawing.Size(200, 22)
        Me.ItemM12.Text = "Flag (RM192 ~ RM255)"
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
        Me.ItemAFlag.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemAM1, Me.ItemAM2, Me.ItemAM3, Me.ItemAM4, Me.ItemAM5, Me.ItemAM6, Me.ItemAM7, Me.ItemAM8, Me.ItemAM9, Me.ItemAM10, Me.ItemAM11, Me.ItemAM12})
        Me.ItemAFlag.Name = "ItemAFlag"
        Me.ItemAFlag.Size = New System.Drawing.Size(146, 22)
        Me.ItemAFlag.Text = "Flag"
        '
        'ItemAM1
        '
        Me.ItemAM1.Name = "ItemAM1"
        Me.ItemAM1.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM1.Text = "Flag (0 ~ 63)"
        '
        'ItemAM2
        '
        Me.ItemAM2.Name = "ItemAM2"
        Me.ItemAM2.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM2.Text = "Flag (64 ~ 127)"
        '
        'ItemAM3
        '
        Me.ItemAM3.Name = "ItemAM3"
        Me.ItemAM3.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM3.Text = "Flag (128 ~ 191)"
        '
        'ItemAM4
        '
        Me.ItemAM4.Name = "ItemAM4"
        Me.ItemAM4.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM4.Text = "Flag (192 ~ 255)"
        '
        'ItemAM5
        '
        Me.ItemAM5.Name = "ItemAM5"
        Me.ItemAM5.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM5.Text = "Flag (256 ~ 319)"
        '
        'ItemAM6
        '
        Me.ItemAM6.Name = "ItemAM6"
        Me.ItemAM6.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM6.Text = "Flag (320 ~ 383)"
        '
        'ItemAM7
        '
        Me.ItemAM7.Name = "ItemAM7"
        Me.ItemAM7.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM7.Text = "Flag (384 ~ 447)"
        '
        'ItemAM8
        '
        Me.ItemAM8.Name = "ItemAM8"
        Me.ItemAM8.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM8.Text = "Flag (448 ~ 511)"
        '
        'ItemAM9
        '
        Me.ItemAM9.Name = "ItemAM9"
        Me.ItemAM9.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM9.Text = "Flag (RAM0 ~ RAM63)"
        '
        'ItemAM10
        '
        Me.ItemAM10.Name = "ItemAM10"
        Me.ItemAM10.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM10.Text = "Flag (RAM64 ~ RAM127)"
        '
        'ItemAM11
        '
        Me.ItemAM11.Name = "ItemAM11"
        Me.ItemAM11.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM11.Text = "Flag (RAM128 ~ RAM191)"
        '
        'ItemAM12
        '
        Me.ItemAM12.Name = "ItemAM12"
        Me.ItemAM12.Size = New System.Drawing.Size(214, 22)
        Me.ItemAM12.Text = "Flag (RAM192 ~ RAM255)"
        '
        'lblDisplayDB
        '
        Me.lblDisplayDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayDB.ForeColor = System.Drawing.Color.Brown
        Me.lblDisplayDB.Location = New System.Drawing.Point(886, 41)
        Me.lblDisplayDB.Name = "lblDisplayDB"
        Me.lblDisplayDB.Size = New System.Drawing.Size(42, 14)
        Me.lblDisplayDB.TabIndex = 194
        Me.lblDisplayDB.Text = "Display"
        Me.lblDisplayDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDisplayDB
        '
        Me.cboDisplayDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDisplayDB.ForeColor = System.Drawing.Color.Brown
        Me.cboDisplayDB.FormattingEnabled = True
        Me.cboDisplayDB.Items.AddRange(New Object() {"Tag", "Alias"})
        Me.cboDisplayDB.Location = New System.Drawing.Point(928, 37)
        Me.cboDisplayDB.Name = "cboDisplayDB"
        Me.cboDisplayDB.Size = New System.Drawing.Size(58, 22)
        Me.cboDisplayDB.TabIndex = 2
        Me.cboDisplayDB.Tag = "ByPass"
        Me.cboDisplayDB.Text = "Tag"
        '
        'lblSCateDB
        '
        Me.lblSCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSCateDB.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateDB.Location = New System.Drawing.Point(541, 41)
        Me.lblSCateDB.Name = "lblSCateDB"
        Me.lblSCateDB.Size = New System.Drawing.Size(107, 14)
        Me.lblSCateDB.TabIndex = 192
        Me.lblSCateDB.Text = "Secondary Category"
        Me.lblSCateDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateDB
        '
        Me.cboSCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSCateDB.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateDB.FormattingEnabled = True
        Me.cboSCateDB.Location = New System.Drawing.Point(648, 37)
        Me.cboSCateDB.Name = "cboSCateDB"
        Me.cboSCateDB.Size = New System.Drawing.Size(230, 22)
        Me.cboSCateDB.TabIndex = 1
        Me.cboSCateDB.Tag = "ByPass"
        '
        'lblMCateDB
        '
        Me.lblMCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMCateDB.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateDB.Location = New System.Drawing.Point(213, 41)
        Me.lblMCateDB.Name = "lblMCateDB"
        Me.lblMCateDB.Size = New System.Drawing.Size(90, 14)
        Me.lblMCateDB.TabIndex = 191
        Me.lblMCateDB.Text = "Primary Category"
        Me.lblMCateDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateDB
        '
        Me.cboMCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMCateDB.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateDB.FormattingEnabled = True
        Me.cboMCateDB.Location = New System.Drawing.Point(303, 37)
        Me.cboMCateDB.Name = "cboMCateDB"
        Me.cboMCateDB.Size = New System.Drawing.Size(230, 22)
        Me.cboMCateDB.TabIndex = 0
        Me.cboMCateDB.Tag = "ByPass"
        '
        'grpInterval
        '
        Me.grpInterval.Controls.Add(Me.txtInterval)
        Me.grpInterval.Controls.Add(Me.cboInterval)
        Me.grpInterval.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInterval.Location = New System.Drawing.Point(79, 69)
        Me.grpInterval.Name = "grpInterval"
        Me.grpInterval.Size = New System.Drawing.Size(95, 46)
        Me.grpInterval.TabIndex = 5
        Me.grpInterval.TabStop = False
        Me.grpInterval.Text = " Interval "
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(6, 18)
        Me.txtInterval.MaxLength = 3
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(30, 21)
        Me.txtInterval.TabIndex = 6
        Me.txtInterval.Text = "5"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboInterval
        '
        Me.cboInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInterval.FormattingEnabled = True
        Me.cboInterval.Items.AddRange(New Object() {"sec", "min"})
        Me.cboInterval.Location = New System.Drawing.Point(38, 17)
        Me.cboInterval.Name = "cboInterval"
        Me.cboInterval.Size = New System.Drawing.Size(50, 23)
        Me.cboInterval.TabIndex = 7
        Me.cboInterval.Text = "sec"
        '
        'grpHexDec
        '
        Me.grpHexDec.Controls.Add(Me.cboFormatDB)
        Me.grpHexDec.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHexDec.Location = New System.Drawing.Point(178, 69)
        Me.grpHexDec.Name = "grpHexDec"
        Me.grpHexDec.Size = New System.Drawing.Size(68, 46)
        Me.grpHexDec.TabIndex = 8
        Me.grpHexDec.TabStop = False
        Me.grpHexDec.Text = " Format "
        '
        'cboFormatDB
        '
        Me.cboFormatDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFormatDB.FormattingEnabled = True
        Me.cboFormatDB.Items.AddRange(New Object() {"Hex", "Dec"})
        Me.cboFormatDB.Location = New System.Drawing.Point(7, 17)
        Me.cboFormatDB.Name = "cboFormatDB"
        Me.cboFormatDB.Size = New System.Drawing.Size(54, 23)
        Me.cboFormatDB.TabIndex = 9
        Me.cboFormatDB.Text = "Dec"
        '
        'lblSelection
        '
        Me.lblSelection.BackColor = System.Drawing.Color.White
        Me.lblSelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelection.ForeColor = System.Drawing.Color.Brown
        Me.lblSelection.Location = New System.Drawing.Point(10, 38)
        Me.lblSelection.Name = "lblSelection"
        Me.lblSelection.Size = New System.Drawing.Size(189, 20)
        Me.lblSelection.TabIndex = 112
        Me.lblSelection.Text = "System Information"
        Me.lblSelection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cboDBFirmware)
        Me.GroupBox9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(278, 119)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox9.TabIndex = 28
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = " Firmware "
        '
        'cboDBFirmware
        '
        Me.cboDBFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBFirmware.FormattingEnabled = True
        Me.cboDBFirmware.Location = New System.Drawing.Point(6, 17)
        Me.cboDBFirmware.Name = "cboDBFirmware"
        Me.cboDBFirmware.Size = New System.Drawing.Size(65, 23)
        Me.cboDBFirmware.TabIndex = 29
        Me.cboDBFirmware.Text = "*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cboDBSNum)
        Me.GroupBox6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(360, 119)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(230, 46)
        Me.GroupBox6.TabIndex = 30
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Serial Number "
        '
        'cboDBSNum
        '
        Me.cboDBSNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBSNum.FormattingEnabled = True
        Me.cboDBSNum.Location = New System.Drawing.Point(6, 17)
        Me.cboDBSNum.Name = "cboDBSNum"
        Me.cboDBSNum.Size = New System.Drawing.Size(218, 23)
        Me.cboDBSNum.TabIndex = 31
        Me.cboDBSNum.Text = "*"
        '
        'GridDatabase
        '
        Me.GridDatabase.AllowUserToAddRows = False
        Me.GridDatabase.AllowUserToDeleteRows = False
        Me.GridDatabase.AllowUserToResizeColumns = False
        Me.GridDatabase.AllowUserToResizeRows = False
        Me.GridDatabase.BackgroundColor = System.Drawing.Color.White
        Me.GridDatabase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDatabase.Location = New System.Drawing.Point(6, 172)
        Me.GridDatabase.Name = "GridDatabase"
        Me.GridDatabase.RowHeadersVisible = False
        Me.GridDatabase.RowTemplate.Height = 20
        Me.GridDatabase.RowTemplate.ReadOnly = True
        Me.GridDatabase.Size = New System.Drawing.Size(1094, 345)
        Me.GridDatabase.TabIndex = 107
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cboDBProtocol)
        Me.GroupBox7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(908, 119)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(112, 46)
        Me.GroupBox7.TabIndex = 38
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Protocol "
        '
        'cboDBProtocol
        '
        Me.cboDBProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBProtocol.FormattingEnabled = True
        Me.cboDBProtocol.Items.AddRange(New Object() {"*", "--", "RTU", "ASCII", "Modbus TCP"})
        Me.cboDBProtocol.Location = New System.Drawing.Point(6, 17)
        Me.cboDBProtocol.Name = "cboDBProtocol"
        Me.cboDBProtocol.Size = New System.Drawing.Size(100, 23)
        Me.cboDBProtocol.TabIndex = 39
        Me.cboDBProtocol.Text = "*"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cboDBSettings)
        Me.GroupBox8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(791, 119)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(112, 46)
        Me.GroupBox8.TabIndex = 36
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Settings "
        '
        'cboDBSettings
        '
        Me.cboDBSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBSettings.FormattingEnabled = True
        Me.cboDBSettings.Items.AddRange(New Object() {"*", "--", "Others"})
        Me.cboDBSettings.Location = New System.Drawing.Point(6, 17)
        Me.cboDBSettings.Name = "cboDBSettings"
        Me.cboDBSettings.Size = New System.Drawing.Size(100, 23)
        Me.cboDBSettings.TabIndex = 37
        Me.cboDBSettings.Text = "*"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cboDBStatus)
        Me.GroupBox5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(672, 119)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(114, 46)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Status "
        '
        'cboDBStatus
        '
        Me.cboDBStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBStatus.FormattingEnabled = True
        Me.cboDBStatus.Items.AddRange(New Object() {"*", "Polling", "Disconnected"})
        Me.cboDBStatus.Location = New System.Drawing.Point(6, 17)
        Me.cboDBStatus.Name = "cboDBStatus"
        Me.cboDBStatus.Size = New System.Drawing.Size(102, 23)
        Me.cboDBStatus.TabIndex = 35
        Me.cboDBStatus.Text = "*"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboDBID)
        Me.GroupBox4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(595, 119)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " ID "
        '
        'cboDBID
        '
        Me.cboDBID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBID.FormattingEnabled = True
        Me.cboDBID.Location = New System.Drawing.Point(6, 17)
        Me.cboDBID.Name = "cboDBID"
        Me.cboDBID.Size = New System.Drawing.Size(60, 23)
        Me.cboDBID.TabIndex = 33
        Me.cboDBID.Text = "*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboDBCOM)
        Me.GroupBox3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(908, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " COM "
        '
        'cboDBCOM
        '
        Me.cboDBCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBCOM.FormattingEnabled = True
        Me.cboDBCOM.Location = New System.Drawing.Point(6, 17)
        Me.cboDBCOM.Name = "cboDBCOM"
        Me.cboDBCOM.Size = New System.Drawing.Size(65, 23)
        Me.cboDBCOM.TabIndex = 27
        Me.cboDBCOM.Text = "*"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboDBDayTo)
        Me.GroupBox2.Controls.Add(Me.cboDBMonthTo)
        Me.GroupBox2.Controls.Add(Me.cboDBYearTo)
        Me.GroupBox2.Controls.Add(Me.cboDBMinTo)
        Me.GroupBox2.Controls.Add(Me.cboDBHourTo)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(593, 69)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " To (yyyy-mm-dd) + (hh-mm) "
        '
        'cboDBDayTo
        '
        Me.cboDBDayTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBDayTo.FormattingEnabled = True
        Me.cboDBDayTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDBDayTo.Location = New System.Drawing.Point(126, 17)
        Me.cboDBDayTo.Name = "cboDBDayTo"
        Me.cboDBDayTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBDayTo.TabIndex = 23
        '
        'cboDBMonthTo
        '
        Me.cboDBMonthTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMonthTo.FormattingEnabled = True
        Me.cboDBMonthTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboDBMonthTo.Location = New System.Drawing.Point(71, 17)
        Me.cboDBMonthTo.Name = "cboDBMonthTo"
        Me.cboDBMonthTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMonthTo.TabIndex = 22
        '
        'cboDBYearTo
        '
        Me.cboDBYearTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBYearTo.FormattingEnabled = True
        Me.cboDBYearTo.Location = New System.Drawing.Point(6, 17)
        Me.cboDBYearTo.Name = "cboDBYearTo"
        Me.cboDBYearTo.Size = New System.Drawing.Size(61, 23)
        Me.cboDBYearTo.TabIndex = 21
        '
        'cboDBMinTo
        '
        Me.cboDBMinTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMinTo.FormattingEnabled = True
        Me.cboDBMinTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboDBMinTo.Location = New System.Drawing.Point(252, 17)
        Me.cboDBMinTo.Name = "cboDBMinTo"
        Me.cboDBMinTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMinTo.TabIndex = 25
        '
        'cboDBHourTo
        '
        Me.cboDBHourTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBHourTo.FormattingEnabled = True
        Me.cboDBHourTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboDBHourTo.Location = New System.Drawing.Point(197, 17)
        Me.cboDBHourTo.Name = "cboDBHourTo"
        Me.cboDBHourTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBHourTo.TabIndex = 24
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(180, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "~"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDBMinFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBHourFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBDayFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBMonthFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBYearFrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(278, 69)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " From (yyyy-mm-dd) + (hh-mm) "
        '
        'cboDBMinFrom
        '
        Me.cboDBMinFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMinFrom.FormattingEnabled = True
        Me.cboDBMinFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboDBMinFrom.Location = New System.Drawing.Point(252, 17)
        Me.cboDBMinFrom.Name = "cboDBMinFrom"
        Me.cboDBMinFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMinFrom.TabIndex = 19
        '
        'cboDBHourFrom
        '
        Me.cboDBHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBHourFrom.FormattingEnabled = True
        Me.cboDBHourFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboDBHourFrom.Location = New System.Drawing.Point(197, 17)
        Me.cboDBHourFrom.Name = "cboDBHourFrom"
        Me.cboDBHourFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBHourFrom.TabIndex = 18
        '
        'cboDBDayFrom
        '
        Me.cboDBDayFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBDayFrom.FormattingEnabled = True
        Me.cboDBDayFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDBDayFrom.Location = New System.Drawing.Point(126, 17)
        Me.cboDBDayFrom.Name = "cboDBDayFrom"
        Me.cboDBDayFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBDayFrom.TabIndex = 17
        '
        'cboDBMonthFrom
        '
        Me.cboDBMonthFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMonthFrom.FormattingEnabled = True
        Me.cboDBMonthFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboDBMonthFrom.Location = New System.Drawing.Point(71, 17)
        Me.cboDBMonthFrom.Name = "cboDBMonthFrom"
        Me.cboDBMonthFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMonthFrom.TabIndex = 16
        '
        'cboDBYearFrom
        '
        Me.cboDBYearFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBYearFrom.FormattingEnabled = True
        Me.cboDBYearFrom.Location = New System.Drawing.Point(6, 17)
        Me.cboDBYearFrom.Name = "cboDBYearFrom"
        Me.cboDBYearFrom.Size = New System.Drawing.Size(61, 23)
        Me.cboDBYearFrom.TabIndex = 15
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
        Me.GroupBox11.Location = New System.Drawing.Point(639, 62)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(112, 46)
        Me.GroupBox11.TabIndex = 117
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " Protocol "
        '
        'cboProtocol
        '
        Me.cboProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"*", "--", "RTU", "ASCII", "Modbus TCP"})
        Me.cboProtocol.Location = New System.Drawing.Point(6, 17)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(100, 23)
        Me.cboProtocol.TabIndex = 10
        Me.cboProtocol.Text = "*"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.cboSettings)
        Me.GroupBox12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(522, 62)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(112, 46)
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
        Me.cboSettings.Size = New System.Drawing.Size(100, 23)
        Me.cboSettings.TabIndex = 10
        Me.cboSettings.Text = "*"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cboStatus)
    End Sub

End Class
