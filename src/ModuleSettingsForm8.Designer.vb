Partial Class ModuleSettingsForm8
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm8))
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblMS = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabWiFi = New System.Windows.Forms.TabPage
        Me.grpPort = New System.Windows.Forms.GroupBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.txtLPort = New System.Windows.Forms.TextBox
        Me.lblLPort = New System.Windows.Forms.Label
        Me.cmdUpdateWiFi = New System.Windows.Forms.Button
        Me.cmdRestoreWiFi = New System.Windows.Forms.Button
        Me.cboProtocolWiFi = New System.Windows.Forms.ComboBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.cboPower = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.optUseIP = New System.Windows.Forms.RadioButton
        Me.optDHCP = New System.Windows.Forms.RadioButton
        Me.grpIP = New System.Windows.Forms.GroupBox
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblP2 = New System.Windows.Forms.Label
        Me.lblP1 = New System.Windows.Forms.Label
        Me.txtGway4 = New System.Windows.Forms.TextBox
        Me.txtGway3 = New System.Windows.Forms.TextBox
        Me.txtGway2 = New System.Windows.Forms.TextBox
        Me.GatewayLabel3 = New System.Windows.Forms.Label
        Me.GatewayLabel2 = New System.Windows.Forms.Label
        Me.txtGway1 = New System.Windows.Forms.TextBox
        Me.GatewayLabel1 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtMask4 = New System.Windows.Forms.TextBox
        Me.txtMask3 = New System.Windows.Forms.TextBox
        Me.txtMask2 = New System.Windows.Forms.TextBox
        Me.MaskLabel3 = New System.Windows.Forms.Label
        Me.MaskLabel2 = New System.Windows.Forms.Label
        Me.txtMask1 = New System.Windows.Forms.TextBox
        Me.MaskLabel1 = New System.Windows.Forms.Label
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.IPLabel = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.txtMAC = New System.Windows.Forms.TextBox
        Me.lblMAC = New System.Windows.Forms.Label
        Me.cboChannel = New System.Windows.Forms.ComboBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtSSID = New System.Windows.Forms.TextBox
        Me.chkEncryption = New System.Windows.Forms.CheckBox
        Me.lblPower = New System.Windows.Forms.Label
        Me.lblChannel = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSSID = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.InputPictureBox6 = New System.Windows.Forms.PictureBox
        Me.InputPictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.InputPictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.InputPictureBox5 = New System.Windows.Forms.PictureBox
        Me.InputGroupBox = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.picDI14 = New System.Windows.Forms.PictureBox
        Me.picDI15 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.picDI12 = New System.Windows.Forms.PictureBox
        Me.picDI13 = New System.Windows.Forms.PictureBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.picDI10 = New System.Windows.Forms.PictureBox
        Me.picDI11 = New System.Windows.Forms.PictureBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.picDI8 = New System.Windows.Forms.PictureBox
        Me.picDI9 = New System.Windows.Forms.PictureBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.InputPictureBox2 = New System.Windows.Forms.PictureBox
        Me.InputPictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdDI1 = New System.Windows.Forms.Label
        Me.InputPictureBox0 = New System.Windows.Forms.PictureBox
        Me.InputPictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.lblTip = New System.Windows.Forms.Label
        Me.SSTabModule.SuspendLayout()
        Me.TabWiFi.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        CType(Me.InputPictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InputGroupBox.SuspendLayout()
        CType(Me.picDI14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InputPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picModule.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(80, 38)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(51, 20)
        Me.txtRPort.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtRPort, "1 ~ 65535")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label6.Location = New System.Drawing.Point(73, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 199
        Me.Label6.Text = "00007"
        Me.ToolTip1.SetToolTip(Me.Label6, "Modbus address")
        '
        'lblMS
        '
        Me.lblMS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMS.Location = New System.Drawing.Point(187, 195)
        Me.lblMS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(26, 15)
        Me.lblMS.TabIndex = 72
        Me.lblMS.Text = "ms"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label13.Location = New System.Drawing.Point(33, 16)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 198
        Me.Label13.Text = "00008"
        Me.ToolTip1.SetToolTip(Me.Label13, "Modbus address")
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label56.Location = New System.Drawing.Point(151, 16)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(37, 13)
        Me.Label56.TabIndex = 197
        Me.Label56.Text = "00005"
        Me.ToolTip1.SetToolTip(Me.Label56, "Modbus address")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label14.Location = New System.Drawing.Point(111, 16)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 196
        Me.Label14.Text = "00006"
        Me.ToolTip1.SetToolTip(Me.Label14, "Modbus address")
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label54.Location = New System.Drawing.Point(229, 16)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(37, 13)
        Me.Label54.TabIndex = 195
        Me.Label54.Text = "00003"
        Me.ToolTip1.SetToolTip(Me.Label54, "Modbus address")
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label55.Location = New System.Drawing.Point(189, 16)
        Me.Label55.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(37, 13)
        Me.Label55.TabIndex = 194
        Me.Label55.Text = "00004"
        Me.ToolTip1.SetToolTip(Me.Label55, "Modbus address")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label20.Location = New System.Drawing.Point(307, 16)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(37, 13)
        Me.Label20.TabIndex = 99
        Me.Label20.Text = "00001"
        Me.ToolTip1.SetToolTip(Me.Label20, "Modbus address")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label17.Location = New System.Drawing.Point(267, 16)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "00002"
        Me.ToolTip1.SetToolTip(Me.Label17, "Modbus address")
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(96, 192)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 5
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(89, 21)
        Me.txtTimeout.TabIndex = 70
        Me.txtTimeout.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 65535")
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(24, 194)
        Me.lblTimeout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(71, 15)
        Me.lblTimeout.TabIndex = 71
        Me.lblTimeout.Text = "Timeout :"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(41, 251)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 68
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(7, 251)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 69
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(96, 107)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 21)
        Me.TextBox1.TabIndex = 37
        Me.TextBox1.Text = "8"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(24, 110)
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(71, 15)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "Data Bit :"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(210, 20)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 35
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(210, 32)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(168, 21)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(150, 217)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 31
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(24, 224)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 15)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Firmware :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(96, 221)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(96, 163)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(24, 166)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 15)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Protocol :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStopBits
        '
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(96, 134)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(24, 137)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 15)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Stop Bit :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboParity
        '
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(96, 77)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(24, 81)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 15)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "Parity :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label34.Location = New System.Drawing.Point(79, 51)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 12)
        Me.Label34.TabIndex = 193
        Me.Label34.Text = "DI 6"
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabWiFi)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(460, 282)
        Me.SSTabModule.TabIndex = 25
        '
        'TabWiFi
        '
        Me.TabWiFi.BackColor = System.Drawing.SystemColors.Control
        Me.TabWiFi.Controls.Add(Me.grpPort)
        Me.TabWiFi.Controls.Add(Me.cmdUpdateWiFi)
        Me.TabWiFi.Controls.Add(Me.cmdRestoreWiFi)
        Me.TabWiFi.Controls.Add(Me.cboProtocolWiFi)
        Me.TabWiFi.Controls.Add(Me.Label82)
        Me.TabWiFi.Controls.Add(Me.cboMode)
        Me.TabWiFi.Controls.Add(Me.cboPower)
        Me.TabWiFi.Controls.Add(Me.txtID)
        Me.TabWiFi.Controls.Add(Me.lblID)
        Me.TabWiFi.Controls.Add(Me.optUseIP)
        Me.TabWiFi.Controls.Add(Me.optDHCP)
        Me.TabWiFi.Controls.Add(Me.grpIP)
        Me.TabWiFi.Controls.Add(Me.txtMAC)
        Me.TabWiFi.Controls.Add(Me.lblMAC)
        Me.TabWiFi.Controls.Add(Me.cboChannel)
        Me.TabWiFi.Controls.Add(Me.txtPassword)
        Me.TabWiFi.Controls.Add(Me.txtSSID)
        Me.TabWiFi.Controls.Add(Me.chkEncryption)
        Me.TabWiFi.Controls.Add(Me.lblPower)
        Me.TabWiFi.Controls.Add(Me.lblChannel)
        Me.TabWiFi.Controls.Add(Me.lblPassword)
        Me.TabWiFi.Controls.Add(Me.lblSSID)
        Me.TabWiFi.Controls.Add(Me.lblMode)
        Me.TabWiFi.Controls.Add(Me.lblTip)
        Me.TabWiFi.Location = New System.Drawing.Point(4, 23)
        Me.TabWiFi.Name = "TabWiFi"
        Me.TabWiFi.Size = New System.Drawing.Size(452, 255)
        Me.TabWiFi.TabIndex = 5
        Me.TabWiFi.Text = " WiFi Settings"
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtRPort)
        Me.grpPort.Controls.Add(Me.lblRPort)
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(255, 146)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(166, 65)
        Me.grpPort.TabIndex = 24
        Me.grpPort.TabStop = False
        Me.grpPort.Text = " Port "
        '
        'lblRPort
        '
        Me.lblRPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRPort.Location = New System.Drawing.Point(10, 41)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(70, 15)
        Me.lblRPort.TabIndex = 113
        Me.lblRPort.Text = "Remote"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(80, 14)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(51, 20)
        Me.txtLPort.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtLPort, "1 ~ 65535")
        '
        'lblLPort
        '
        Me.lblLPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLPort.Location = New System.Drawing.Point(10, 17)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(70, 15)
        Me.lblLPort.TabIndex = 107
        Me.lblLPort.Text = "Local"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateWiFi
        '
        Me.cmdUpdateWiFi.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateWiFi.Location = New System.Drawing.Point(346, 219)
        Me.cmdUpdateWiFi.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateWiFi.Name = "cmdUpdateWiFi"
        Me.cmdUpdateWiFi.Size = New System.Drawing.Size(56, 25)
        Me.cmdUpdateWiFi.TabIndex = 28
        Me.cmdUpdateWiFi.Text = "Update"
        Me.cmdUpdateWiFi.UseVisualStyleBackColor = True
        '
        'cmdRestoreWiFi
        '
        Me.cmdRestoreWiFi.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreWiFi.Location = New System.Drawing.Point(271, 219)
        Me.cmdRestoreWiFi.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreWiFi.Name = "cmdRestoreWiFi"
        Me.cmdRestoreWiFi.Size = New System.Drawing.Size(56, 25)
        Me.cmdRestoreWiFi.TabIndex = 27
        Me.cmdRestoreWiFi.Text = "Restore"
        Me.cmdRestoreWiFi.UseVisualStyleBackColor = True
        '
        'cboProtocolWiFi
        '
        Me.cboProtocolWiFi.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboProtocolWiFi.FormattingEnabled = True
        Me.cboProtocolWiFi.Items.AddRange(New Object() {"Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"})
        Me.cboProtocolWiFi.Location = New System.Drawing.Point(65, 93)
        Me.cboProtocolWiFi.Name = "cboProtocolWiFi"
        Me.cboProtocolWiFi.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolWiFi.TabIndex = 7
        '
        'Label82
        '
        Me.Label82.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label82.Location = New System.Drawing.Point(6, 96)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(60, 15)
        Me.Label82.TabIndex = 227
        Me.Label82.Text = "Protocol"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMode
        '
        Me.cboMode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"AP", "Remote"})
        Me.cboMode.Location = New System.Drawing.Point(65, 11)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(80, 22)
        Me.cboMode.TabIndex = 0
        '
        'cboPower
        '
        Me.cboPower.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboPower.FormattingEnabled = True
        Me.cboPower.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboPower.Location = New System.Drawing.Point(368, 64)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(70, 22)
        Me.cboPower.TabIndex = 6
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(368, 12)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 2
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(312, 15)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(57, 15)
        Me.lblID.TabIndex = 225
        Me.lblID.Text = "Device ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optUseIP
        '
        Me.optUseIP.AutoSize = True
        Me.optUseIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optUseIP.Location = New System.Drawing.Point(36, 143)
        Me.optUseIP.Name = "optUseIP"
        Me.optUseIP.Size = New System.Drawing.Size(78, 18)
        Me.optUseIP.TabIndex = 10
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'optDHCP
        '
        Me.optDHCP.AutoSize = True
        Me.optDHCP.Checked = True
        Me.optDHCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optDHCP.Location = New System.Drawing.Point(36, 123)
        Me.optDHCP.Name = "optDHCP"
        Me.optDHCP.Size = New System.Drawing.Size(52, 18)
        Me.optDHCP.TabIndex = 9
        Me.optDHCP.TabStop = True
        Me.optDHCP.Text = "DHCP"
        Me.optDHCP.UseVisualStyleBackColor = True
        '
        'grpIP
        '
        Me.grpIP.Controls.Add(Me.txtIP4)
        Me.grpIP.Controls.Add(Me.txtIP3)
        Me.grpIP.Controls.Add(Me.txtIP2)
        Me.grpIP.Controls.Add(Me.txtIP1)
        Me.grpIP.Controls.Add(Me.lblP2)
        Me.grpIP.Controls.Add(Me.lblP1)
        Me.grpIP.Controls.Add(Me.txtGway4)
        Me.grpIP.Controls.Add(Me.txtGway3)
        Me.grpIP.Controls.Add(Me.txtGway2)
        Me.grpIP.Controls.Add(Me.GatewayLabel3)
        Me.grpIP.Controls.Add(Me.GatewayLabel2)
        Me.grpIP.Controls.Add(Me.txtGway1)
        Me.grpIP.Controls.Add(Me.GatewayLabel1)
        Me.grpIP.Controls.Add(Me.Label81)
        Me.grpIP.Controls.Add(Me.txtMask4)
        Me.grpIP.Controls.Add(Me.txtMask3)
        Me.grpIP.Controls.Add(Me.txtMask2)
        Me.grpIP.Controls.Add(Me.MaskLabel3)
        Me.grpIP.Controls.Add(Me.MaskLabel2)
        Me.grpIP.Controls.Add(Me.txtMask1)
        Me.grpIP.Controls.Add(Me.MaskLabel1)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.lblP3)
        Me.grpIP.Controls.Add(Me.lblMask)
        Me.grpIP.Controls.Add(Me.IPLabel)
        Me.grpIP.Controls.Add(Me.txtIP)
        Me.grpIP.Controls.Add(Me.TextBox6)
        Me.grpIP.Location = New System.Drawing.Point(25, 146)
        Me.grpIP.Name = "grpIP"
        Me.grpIP.Size = New System.Drawing.Size(212, 98)
        Me.grpIP.TabIndex = 11
        Me.grpIP.TabStop = False
        Me.grpIP.Text = " "
        '
        'txtIP4
        '
        Me.txtIP4.BackColor = System.Drawing.Color.White
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(165, 19)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(27, 13)
        Me.txtIP4.TabIndex = 15
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP3
        '
        Me.txtIP3.BackColor = System.Drawing.Color.White
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(133, 19)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(27, 13)
        Me.txtIP3.TabIndex = 14
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.BackColor = System.Drawing.Color.White
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(101, 19)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(27, 13)
        Me.txtIP2.TabIndex = 13
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP1
        '
        Me.txtIP1.BackColor = System.Drawing.Color.White
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(69, 19)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(27, 13)
        Me.txtIP1.TabIndex = 12
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP2
        '
        Me.lblP2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP2.AutoSize = True
        Me.lblP2.BackColor = System.Drawing.Color.White
        Me.lblP2.Location = New System.Drawing.Point(126, 20)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(10, 14)
        Me.lblP2.TabIndex = 249
        Me.lblP2.Text = "."
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP1
        '
        Me.lblP1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP1.AutoSize = True
        Me.lblP1.BackColor = System.Drawing.Color.White
        Me.lblP1.Location = New System.Drawing.Point(94, 20)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(10, 14)
        Me.lblP1.TabIndex = 248
        Me.lblP1.Text = "."
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGway4
        '
        Me.txtGway4.BackColor = System.Drawing.Color.White
        Me.txtGway4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway4.Location = New System.Drawing.Point(165, 71)
        Me.txtGway4.MaxLength = 3
        Me.txtGway4.Name = "txtGway4"
        Me.txtGway4.Size = New System.Drawing.Size(27, 13)
        Me.txtGway4.TabIndex = 23
        Me.txtGway4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGway3
        '
        Me.txtGway3.BackColor = System.Drawing.Color.White
        Me.txtGway3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway3.Location = New System.Drawing.Point(133, 71)
        Me.txtGway3.MaxLength = 3
        Me.txtGway3.Name = "txtGway3"
        Me.txtGway3.Size = New System.Drawing.Size(27, 13)
        Me.txtGway3.TabIndex = 22
        Me.txtGway3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGway2
        '
        Me.txtGway2.BackColor = System.Drawing.Color.White
        Me.txtGway2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway2.Location = New System.Drawing.Point(101, 71)
        Me.txtGway2.MaxLength = 3
        Me.txtGway2.Name = "txtGway2"
        Me.txtGway2.Size = New System.Drawing.Size(27, 13)
        Me.txtGway2.TabIndex = 21
        Me.txtGway2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GatewayLabel3
        '
        Me.GatewayLabel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel3.AutoSize = True
        Me.GatewayLabel3.BackColor = System.Drawing.Color.White
        Me.GatewayLabel3.Location = New System.Drawing.Point(158, 72)
        Me.GatewayLabel3.Name = "lblG3"
        Me.GatewayLabel3.Size = New System.Drawing.Size(10, 14)
        Me.GatewayLabel3.TabIndex = 262
        Me.GatewayLabel3.Text = "."
        Me.GatewayLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GatewayLabel2
        '
        Me.GatewayLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel2.AutoSize = True
        Me.GatewayLabel2.BackColor = System.Drawing.Color.White
        Me.GatewayLabel2.Location = New System.Drawing.Point(126, 72)
        Me.GatewayLabel2.Name = "lblG2"
        Me.GatewayLabel2.Size = New System.Drawing.Size(10, 14)
        Me.GatewayLabel2.TabIndex = 261
        Me.GatewayLabel2.Text = "."
        Me.GatewayLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGway1
        '
        Me.txtGway1.BackColor = System.Drawing.Color.White
        Me.txtGway1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway1.Location = New System.Drawing.Point(69, 71)
        Me.txtGway1.MaxLength = 3
        Me.txtGway1.Name = "txtGway1"
        Me.txtGway1.Size = New System.Drawing.Size(27, 13)
        Me.txtGway1.TabIndex = 20
        Me.txtGway1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GatewayLabel1
        '
        Me.GatewayLabel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel1.AutoSize = True
        Me.GatewayLabel1.BackColor = System.Drawing.Color.White
        Me.GatewayLabel1.Location = New System.Drawing.Point(94, 72)
        Me.GatewayLabel1.Name = "lblG1"
        Me.GatewayLabel1.Size = New System.Drawing.Size(10, 14)
        Me.GatewayLabel1.TabIndex = 260
        Me.GatewayLabel1.Text = "."
        Me.GatewayLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label81.Location = New System.Drawing.Point(12, 71)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(54, 15)
        Me.Label81.TabIndex = 259
        Me.Label81.Text = "Gateway"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask4
        '
        Me.txtMask4.BackColor = System.Drawing.Color.White
        Me.txtMask4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask4.Location = New System.Drawing.Point(165, 45)
        Me.txtMask4.MaxLength = 3
        Me.txtMask4.Name = "txtMask4"
        Me.txtMask4.Size = New System.Drawing.Size(27, 13)
        Me.txtMask4.TabIndex = 19
        Me.txtMask4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask3
        '
        Me.txtMask3.BackColor = System.Drawing.Color.White
        Me.txtMask3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask3.Location = New System.Drawing.Point(133, 45)
        Me.txtMask3.MaxLength = 3
        Me.txtMask3.Name = "txtMask3"
        Me.txtMask3.Size = New System.Drawing.Size(27, 13)
        Me.txtMask3.TabIndex = 18
        Me.txtMask3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask2
        '
        Me.txtMask2.BackColor = System.Drawing.Color.White
        Me.txtMask2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask2.Location = New System.Drawing.Point(101, 45)
        Me.txtMask2.MaxLength = 3
        Me.txtMask2.Name = "txtMask2"
        Me.txtMask2.Size = New System.Drawing.Size(27, 13)
        Me.txtMask2.TabIndex = 17
        Me.txtMask2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MaskLabel3
        '
        Me.MaskLabel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MaskLabel3.AutoSize = True
        Me.MaskLabel3.BackColor = System.Drawing.Color.White
        Me.MaskLabel3.Location = New System.Drawing.Point(158, 46)
        Me.MaskLabel3.Name = "lblM3"
        Me.MaskLabel3.Size = New System.Drawing.Size(10, 14)
        Me.MaskLabel3.TabIndex = 253
        Me.MaskLabel3.Text = "."
        Me.MaskLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MaskLabel2
        '
        Me.MaskLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MaskLabel2.AutoSize = True
        Me.MaskLabel2.BackColor = System.Drawing.Color.White
        Me.MaskLabel2.Location = New System.Drawing.Point(126, 46)
        Me.MaskLabel2.Name = "lblM2"
        Me.MaskLabel2.Size = New System.Drawing.Size(10, 14)
        Me.MaskLabel2.TabIndex = 252
        Me.MaskLabel2.Text = "."
        Me.MaskLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask1
        '
        Me.txtMask1.BackColor = System.Drawing.Color.White
        Me.txtMask1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask1.Location = New System.Drawing.Point(69, 45)
        Me.txtMask1.MaxLength = 3
        Me.txtMask1.Name = "txtMask1"
        Me.txtMask1.Size = New System.Drawing.Size(27, 13)
        Me.txtMask1.TabIndex = 16
        Me.txtMask1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MaskLabel1
        '
        Me.MaskLabel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MaskLabel1.AutoSize = True
        Me.MaskLabel1.BackColor = System.Drawing.Color.White
        Me.MaskLabel1.Location = New System.Drawing.Point(94, 46)
        Me.MaskLabel1.Name = "lblM1"
        Me.MaskLabel1.Size = New System.Drawing.Size(10, 14)
        Me.MaskLabel1.TabIndex = 251
        Me.MaskLabel1.Text = "."
        Me.MaskLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask
        '
        Me.txtMask.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMask.Location = New System.Drawing.Point(66, 43)
        Me.txtMask.Name = "txtMask"
        Me.txtMask.Size = New System.Drawing.Size(128, 18)
        Me.txtMask.TabIndex = 254
        Me.txtMask.TabStop = False
        '
        'lblP3
        '
        Me.lblP3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP3.AutoSize = True
        Me.lblP3.BackColor = System.Drawing.Color.White
        Me.lblP3.Location = New System.Drawing.Point(158, 20)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(10, 14)
        Me.lblP3.TabIndex = 250
        Me.lblP3.Text = "."
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMask
        '
        Me.lblMask.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMask.Location = New System.Drawing.Point(12, 45)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(54, 15)
        Me.lblMask.TabIndex = 247
        Me.lblMask.Text = "Mask"
        Me.lblMask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IPLabel
        '
        Me.IPLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IPLabel.Location = New System.Drawing.Point(12, 19)
        Me.IPLabel.Name = "lblIP"
        Me.IPLabel.Size = New System.Drawing.Size(54, 15)
        Me.IPLabel.TabIndex = 246
        Me.IPLabel.Text = "IP"
        Me.IPLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP
        '
        Me.txtIP.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIP.Location = New System.Drawing.Point(66, 17)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(128, 18)
        Me.txtIP.TabIndex = 245
        Me.txtIP.TabStop = False
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(66, 69)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(128, 18)
        Me.TextBox6.TabIndex = 263
        Me.TextBox6.TabStop = False
        '
        'txtMAC
        '
        Me.txtMAC.Location = New System.Drawing.Point(318, 93)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 8
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(240, 96)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(79, 15)
        Me.lblMAC.TabIndex = 220
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboChannel
        '
        Me.cboChannel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboChannel.FormattingEnabled = True
        Me.cboChannel.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"})
        Me.cboChannel.Location = New System.Drawing.Point(368, 38)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(70, 22)
        Me.cboChannel.TabIndex = 4
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(65, 65)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(165, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(65, 39)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(165, 20)
        Me.txtSSID.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'chkEncryption
        '
        Me.chkEncryption.AutoSize = True
        Me.chkEncryption.Location = New System.Drawing.Point(184, 13)
        Me.chkEncryption.Name = "chkEncryption"
        Me.chkEncryption.Size = New System.Drawing.Size(77, 18)
        Me.chkEncryption.TabIndex = 1
        Me.chkEncryption.Text = "Encryption"
        Me.chkEncryption.UseVisualStyleBackColor = True
        '
        'lblPower
        '
        Me.lblPower.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPower.Location = New System.Drawing.Point(312, 68)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(57, 15)
        Me.lblPower.TabIndex = 119
        Me.lblPower.Text = "Tx Power"
        Me.lblPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannel
        '
        Me.lblChannel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChannel.Location = New System.Drawing.Point(312, 42)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.Size = New System.Drawing.Size(57, 15)
        Me.lblChannel.TabIndex = 118
        Me.lblChannel.Text = "Channel"
        Me.lblChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(6, 68)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(60, 15)
        Me.lblPassword.TabIndex = 117
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(6, 42)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(60, 15)
        Me.lblSSID.TabIndex = 116
        Me.lblSSID.Text = "SSID"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMode.Location = New System.Drawing.Point(6, 15)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(60, 15)
        Me.lblMode.TabIndex = 115
        Me.lblMode.Text = "Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label35.Location = New System.Drawing.Point(40, 51)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(23, 12)
        Me.Label35.TabIndex = 192
        Me.Label35.Text = "DI 7"
        '
        'InputPictureBox6
        '
        Me.InputPictureBox6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.InputPictureBox6.Location = New System.Drawing.Point(72, 31)
        Me.InputPictureBox6.Name = "picDI6"
        Me.InputPictureBox6.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox6.TabIndex = 191
        Me.InputPictureBox6.TabStop = False
        '
        'InputPictureBox7
        '
        Me.InputPictureBox7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.InputPictureBox7.Location = New System.Drawing.Point(33, 31)
        Me.InputPictureBox7.Name = "picDI7"
        Me.InputPictureBox7.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox7.TabIndex = 190
        Me.InputPictureBox7.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label37.Location = New System.Drawing.Point(118, 51)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 12)
        Me.Label37.TabIndex = 188
        Me.Label37.Text = "DI 5"
        '
        'InputPictureBox4
        '
        Me.InputPictureBox4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.InputPictureBox4.Location = New System.Drawing.Point(150, 31)
        Me.InputPictureBox4.Name = "picDI4"
        Me.InputPictureBox4.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox4.TabIndex = 187
        Me.InputPictureBox4.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label36.Location = New System.Drawing.Point(157, 51)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 12)
        Me.Label36.TabIndex = 189
        Me.Label36.Text = "DI 4"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label38.Location = New System.Drawing.Point(235, 51)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(23, 12)
        Me.Label38.TabIndex = 185
        Me.Label38.Text = "DI 2"
        '
        'InputPictureBox5
        '
        Me.InputPictureBox5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.InputPictureBox5.Location = New System.Drawing.Point(111, 31)
        Me.InputPictureBox5.Name = "picDI5"
        Me.InputPictureBox5.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox5.TabIndex = 186
        Me.InputPictureBox5.TabStop = False
        '
        'InputGroupBox
        '
        Me.InputGroupBox.Controls.Add(Me.Label32)
        Me.InputGroupBox.Controls.Add(Me.Label33)
        Me.InputGroupBox.Controls.Add(Me.Label52)
        Me.InputGroupBox.Controls.Add(Me.Label53)
        Me.InputGroupBox.Controls.Add(Me.Label57)
        Me.InputGroupBox.Controls.Add(Me.Label58)
        Me.InputGroupBox.Controls.Add(Me.Label59)
        Me.InputGroupBox.Controls.Add(Me.Label60)
        Me.InputGroupBox.Controls.Add(Me.Label15)
        Me.InputGroupBox.Controls.Add(Me.Label16)
        Me.InputGroupBox.Controls.Add(Me.picDI14)
        Me.InputGroupBox.Controls.Add(Me.picDI15)
        Me.InputGroupBox.Controls.Add(Me.Label21)
        Me.InputGroupBox.Controls.Add(Me.Label26)
        Me.InputGroupBox.Controls.Add(Me.picDI12)
        Me.InputGroupBox.Controls.Add(Me.picDI13)
        Me.InputGroupBox.Controls.Add(Me.Label28)
        Me.InputGroupBox.Controls.Add(Me.Label29)
        Me.InputGroupBox.Controls.Add(Me.picDI10)
        Me.InputGroupBox.Controls.Add(Me.picDI11)
        Me.InputGroupBox.Controls.Add(Me.Label30)
        Me.InputGroupBox.Controls.Add(Me.Label31)
        Me.InputGroupBox.Controls.Add(Me.picDI8)
        Me.InputGroupBox.Controls.Add(Me.picDI9)
        Me.InputGroupBox.Controls.Add(Me.Label6)
        Me.InputGroupBox.Controls.Add(Me.Label13)
        Me.InputGroupBox.Controls.Add(Me.Label56)
        Me.InputGroupBox.Controls.Add(Me.Label14)
        Me.InputGroupBox.Controls.Add(Me.Label54)
        Me.InputGroupBox.Controls.Add(Me.Label55)
        Me.InputGroupBox.Controls.Add(Me.Label34)
        Me.InputGroupBox.Controls.Add(Me.Label35)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox6)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox7)
        Me.InputGroupBox.Controls.Add(Me.Label36)
        Me.InputGroupBox.Controls.Add(Me.Label37)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox4)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox5)
        Me.InputGroupBox.Controls.Add(Me.Label38)
        Me.InputGroupBox.Controls.Add(Me.Label51)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox2)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox3)
        Me.InputGroupBox.Controls.Add(Me.Label20)
        Me.InputGroupBox.Controls.Add(Me.Label12)
        Me.InputGroupBox.Controls.Add(Me.cmdDI1)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox0)
        Me.InputGroupBox.Controls.Add(Me.InputPictureBox1)
        Me.InputGroupBox.Controls.Add(Me.txtDI)
        Me.InputGroupBox.Controls.Add(Me.Label27)
        Me.InputGroupBox.Controls.Add(Me.Label17)
        Me.InputGroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InputGroupBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InputGroupBox.Location = New System.Drawing.Point(12, 298)
        Me.InputGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.InputGroupBox.Name = "grpDI"
        Me.InputGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.InputGroupBox.Size = New System.Drawing.Size(508, 125)
        Me.InputGroupBox.TabIndex = 27
        Me.InputGroupBox.TabStop = False
        Me.InputGroupBox.Text = " Digital Input "
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label32.Location = New System.Drawing.Point(73, 104)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 223
        Me.Label32.Text = "00015"
        Me.ToolTip1.SetToolTip(Me.Label32, "Modbus address")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label33.Location = New System.Drawing.Point(33, 104)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 13)
        Me.Label33.TabIndex = 222
        Me.Label33.Text = "00016"
        Me.ToolTip1.SetToolTip(Me.Label33, "Modbus address")
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label52.Location = New System.Drawing.Point(151, 104)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 13)
        Me.Label52.TabIndex = 221
        Me.Label52.Text = "00013"
        Me.ToolTip1.SetToolTip(Me.Label52, "Modbus address")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label53.Location = New System.Drawing.Point(111, 104)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(37, 13)
        Me.Label53.TabIndex = 220
        Me.Label53.Text = "00014"
        Me.ToolTip1.SetToolTip(Me.Label53, "Modbus address")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label57.Location = New System.Drawing.Point(229, 104)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 13)
        Me.Label57.TabIndex = 219
        Me.Label57.Text = "00011"
        Me.ToolTip1.SetToolTip(Me.Label57, "Modbus address")
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label58.Location = New System.Drawing.Point(189, 104)
        Me.Label58.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(37, 13)
        Me.Label58.TabIndex = 218
        Me.Label58.Text = "00012"
        Me.ToolTip1.SetToolTip(Me.Label58, "Modbus address")
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label59.Location = New System.Drawing.Point(307, 104)
        Me.Label59.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(37, 13)
        Me.Label59.TabIndex = 217
        Me.Label59.Text = "00009"
        Me.ToolTip1.SetToolTip(Me.Label59, "Modbus address")
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label60.Location = New System.Drawing.Point(267, 104)
        Me.Label60.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(37, 13)
        Me.Label60.TabIndex = 216
        Me.Label60.Text = "00010"
        Me.ToolTip1.SetToolTip(Me.Label60, "Modbus address")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label15.Location = New System.Drawing.Point(79, 87)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 12)
        Me.Label15.TabIndex = 215
        Me.Label15.Text = "DI 14"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label16.Location = New System.Drawing.Point(40, 87)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 12)
        Me.Label16.TabIndex = 214
        Me.Label16.Text = "DI 15"
        '
        'picDI14
        '
        Me.picDI14.Image = CType(resources.GetObject("picDI14.Image"), System.Drawing.Image)
        Me.picDI14.Location = New System.Drawing.Point(72, 67)
        Me.picDI14.Name = "picDI14"
        Me.picDI14.Size = New System.Drawing.Size(38, 35)
        Me.picDI14.TabIndex = 213
        Me.picDI14.TabStop = False
        '
        'picDI15
        '
        Me.picDI15.Image = CType(resources.GetObject("picDI15.Image"), System.Drawing.Image)
        Me.picDI15.Location = New System.Drawing.Point(33, 67)
        Me.picDI15.Name = "picDI15"
        Me.picDI15.Size = New System.Drawing.Size(38, 35)
        Me.picDI15.TabIndex = 212
        Me.picDI15.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label21.Location = New System.Drawing.Point(157, 87)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 12)
        Me.Label21.TabIndex = 211
        Me.Label21.Text = "DI 12"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label26.Location = New System.Drawing.Point(118, 87)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 12)
        Me.Label26.TabIndex = 210
        Me.Label26.Text = "DI 13"
        '
        'picDI12
        '
        Me.picDI12.Image = CType(resources.GetObject("picDI12.Image"), System.Drawing.Image)
        Me.picDI12.Location = New System.Drawing.Point(150, 67)
        Me.picDI12.Name = "picDI12"
        Me.picDI12.Size = New System.Drawing.Size(38, 35)
        Me.picDI12.TabIndex = 209
        Me.picDI12.TabStop = False
        '
        'picDI13
        '
        Me.picDI13.Image = CType(resources.GetObject("picDI13.Image"), System.Drawing.Image)
        Me.picDI13.Location = New System.Drawing.Point(111, 67)
        Me.picDI13.Name = "picDI13"
        Me.picDI13.Size = New System.Drawing.Size(38, 35)
        Me.picDI13.TabIndex = 208
        Me.picDI13.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label28.Location = New System.Drawing.Point(235, 87)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(28, 12)
        Me.Label28.TabIndex = 207
        Me.Label28.Text = "DI 10"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label29.Location = New System.Drawing.Point(196, 87)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 12)
        Me.Label29.TabIndex = 206
        Me.Label29.Text = "DI 11"
        '
        'picDI10
        '
        Me.picDI10.Image = CType(resources.GetObject("picDI10.Image"), System.Drawing.Image)
        Me.picDI10.Location = New System.Drawing.Point(228, 67)
        Me.picDI10.Name = "picDI10"
        Me.picDI10.Size = New System.Drawing.Size(38, 35)
        Me.picDI10.TabIndex = 205
        Me.picDI10.TabStop = False
        '
        'picDI11
        '
        Me.picDI11.Image = CType(resources.GetObject("picDI11.Image"), System.Drawing.Image)
        Me.picDI11.Location = New System.Drawing.Point(189, 67)
        Me.picDI11.Name = "picDI11"
        Me.picDI11.Size = New System.Drawing.Size(38, 35)
        Me.picDI11.TabIndex = 204
        Me.picDI11.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label30.Location = New System.Drawing.Point(313, 87)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 12)
        Me.Label30.TabIndex = 203
        Me.Label30.Text = "DI 8"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label31.Location = New System.Drawing.Point(274, 87)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(23, 12)
        Me.Label31.TabIndex = 202
        Me.Label31.Text = "DI 9"
        '
        'picDI8
        '
        Me.picDI8.Image = CType(resources.GetObject("picDI8.Image"), System.Drawing.Image)
        Me.picDI8.Location = New System.Drawing.Point(306, 67)
        Me.picDI8.Name = "picDI8"
        Me.picDI8.Size = New System.Drawing.Size(38, 35)
        Me.picDI8.TabIndex = 201
        Me.picDI8.TabStop = False
        '
        'picDI9
        '
        Me.picDI9.Image = CType(resources.GetObject("picDI9.Image"), System.Drawing.Image)
        Me.picDI9.Location = New System.Drawing.Point(267, 67)
        Me.picDI9.Name = "picDI9"
        Me.picDI9.Size = New System.Drawing.Size(38, 35)
        Me.picDI9.TabIndex = 200
        Me.picDI9.TabStop = False
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label51.Location = New System.Drawing.Point(196, 51)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(23, 12)
        Me.Label51.TabIndex = 184
        Me.Label51.Text = "DI 3"
        '
        'InputPictureBox2
        '
        Me.InputPictureBox2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.InputPictureBox2.Location = New System.Drawing.Point(228, 31)
        Me.InputPictureBox2.Name = "picDI2"
        Me.InputPictureBox2.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox2.TabIndex = 183
        Me.InputPictureBox2.TabStop = False
        '
        'InputPictureBox3
        '
        Me.InputPictureBox3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.InputPictureBox3.Location = New System.Drawing.Point(189, 31)
        Me.InputPictureBox3.Name = "picDI3"
        Me.InputPictureBox3.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox3.TabIndex = 182
        Me.InputPictureBox3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label12.Location = New System.Drawing.Point(313, 51)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 97
        Me.Label12.Text = "DI 0"
        '
        'cmdDI1
        '
        Me.cmdDI1.AutoSize = True
        Me.cmdDI1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.cmdDI1.Location = New System.Drawing.Point(274, 51)
        Me.cmdDI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.cmdDI1.Name = "cmdDI1"
        Me.cmdDI1.Size = New System.Drawing.Size(23, 12)
        Me.cmdDI1.TabIndex = 96
        Me.cmdDI1.Text = "DI 1"
        '
        'InputPictureBox0
        '
        Me.InputPictureBox0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.InputPictureBox0.Location = New System.Drawing.Point(306, 31)
        Me.InputPictureBox0.Name = "picDI0"
        Me.InputPictureBox0.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox0.TabIndex = 51
        Me.InputPictureBox0.TabStop = False
        '
        'InputPictureBox1
        '
        Me.InputPictureBox1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.InputPictureBox1.Location = New System.Drawing.Point(267, 31)
        Me.InputPictureBox1.Name = "picDI1"
        Me.InputPictureBox1.Size = New System.Drawing.Size(38, 35)
        Me.InputPictureBox1.TabIndex = 50
        Me.InputPictureBox1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(368, 40)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(100, 21)
        Me.txtDI.TabIndex = 49
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label27.Location = New System.Drawing.Point(365, 22)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 15)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "Digital Input (Hex)"
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.InputGroupBox)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(759, 592)
        Me.picModule.TabIndex = 5
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(738, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 65
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.lblMS)
        Me.grpARModules.Controls.Add(Me.txtTimeout)
        Me.grpARModules.Controls.Add(Me.lblTimeout)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
        Me.grpARModules.Controls.Add(Me.lblSN)
        Me.grpARModules.Controls.Add(Me.TextBox1)
        Me.grpARModules.Controls.Add(Me.Label63)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.Label25)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.Label23)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.Label24)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.Label22)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.Label5)
        Me.grpARModules.Controls.Add(Me.Label2)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.Label3)
        Me.grpARModules.Controls.Add(Me.Label4)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(256, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1255 Modbus "
        '
        'cboBaudRate
        '
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cboBaudRate.Location = New System.Drawing.Point(96, 48)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(140, 24)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Dec"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(75, 24)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(103, 21)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 52)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Baud Rate :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Station :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'lblTip
        '
        Me.lblTip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTip.Location = New System.Drawing.Point(229, 68)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(79, 15)
        Me.lblTip.TabIndex = 229
        Me.lblTip.Text = "(0~9,a~z,A~Z)"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModuleSettingsForm8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm1251"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm1251"
        Me.SSTabModule.ResumeLayout(False)
        Me.TabWiFi.ResumeLayout(False)
        Me.TabWiFi.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        CType(Me.InputPictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InputGroupBox.ResumeLayout(False)
        Me.InputGroupBox.PerformLayout()
        CType(Me.picDI14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InputPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picModule.ResumeLayout(False)
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
