Partial Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigitalOutputForm4))
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.txtLPort = New System.Windows.Forms.TextBox
        Me.lblLPort = New System.Windows.Forms.Label
        Me.grpPort = New System.Windows.Forms.GroupBox
        Me.TabWiFi = New System.Windows.Forms.TabPage
        Me.cmdUpdateWiFi = New System.Windows.Forms.Button
        Me.cmdRestoreWiFi = New System.Windows.Forms.Button
        Me.cboProtocolWiFi = New System.Windows.Forms.ComboBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.cboPower = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.lblID = New System.Windows.Forms.Label
        Me.optUseIP = New System.Windows.Forms.RadioButton
        Me.DhcpOption = New System.Windows.Forms.RadioButton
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
        Me.lblG3 = New System.Windows.Forms.Label
        Me.lblG2 = New System.Windows.Forms.Label
        Me.txtGway1 = New System.Windows.Forms.TextBox
        Me.lblG1 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtMask4 = New System.Windows.Forms.TextBox
        Me.txtMask3 = New System.Windows.Forms.TextBox
        Me.txtMask2 = New System.Windows.Forms.TextBox
        Me.lblM3 = New System.Windows.Forms.Label
        Me.lblM2 = New System.Windows.Forms.Label
        Me.txtMask1 = New System.Windows.Forms.TextBox
        Me.lblM1 = New System.Windows.Forms.Label
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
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
        Me.lblTip = New System.Windows.Forms.Label
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.lblMS = New System.Windows.Forms.Label
        Me.grpARModules = New System.Windows.Forms.GroupBox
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
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.GridAI = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column25 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column26 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column31 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column32 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.lblGrpAI = New System.Windows.Forms.Label
        Me.grpAI = New System.Windows.Forms.GroupBox
        Me.grpDO = New System.Windows.Forms.GroupBox
        Me.cmdDO2 = New System.Windows.Forms.Button
        Me.cmdDO3 = New System.Windows.Forms.Button
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.DiIndicator6 = New System.Windows.Forms.PictureBox
        Me.DiIndicator7 = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.DiIndicator4 = New System.Windows.Forms.PictureBox
        Me.DiIndicator5 = New System.Windows.Forms.PictureBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.DiIndicator2 = New System.Windows.Forms.PictureBox
        Me.DiIndicator3 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdDI1 = New System.Windows.Forms.Label
        Me.picDI0 = New System.Windows.Forms.PictureBox
        Me.picDI1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabSettings = New System.Windows.Forms.TabPage
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.grpPODO = New System.Windows.Forms.GroupBox
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.grpCFS = New System.Windows.Forms.GroupBox
        Me.cmdCommFailSafe2 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe3 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.grpPort.SuspendLayout()
        Me.TabWiFi.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        CType(Me.GridAI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAI.SuspendLayout()
        Me.grpDO.SuspendLayout()
        Me.picModule.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.DiIndicator6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiIndicator7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiIndicator4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiIndicator5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiIndicator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiIndicator3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabModule.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.grpPODO.SuspendLayout()
        Me.grpCFS.SuspendLayout()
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
        Me.TabWiFi.Controls.Add(Me.DhcpOption)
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
        Me.optUseIP.Size = New System.Drawing.Size(77, 18)
        Me.optUseIP.TabIndex = 10
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'DhcpOption
        '
        Me.DhcpOption.AutoSize = True
        Me.DhcpOption.Checked = True
        Me.DhcpOption.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.DhcpOption.Location = New System.Drawing.Point(36, 123)
        Me.DhcpOption.Name = "DhcpOption"
        Me.DhcpOption.Size = New System.Drawing.Size(52, 18)
        Me.DhcpOption.TabIndex = 9
        Me.DhcpOption.TabStop = True
        Me.DhcpOption.Text = "DHCP"
        Me.DhcpOption.UseVisualStyleBackColor = True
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
        Me.grpIP.Controls.Add(Me.lblG3)
        Me.grpIP.Controls.Add(Me.lblG2)
        Me.grpIP.Controls.Add(Me.txtGway1)
        Me.grpIP.Controls.Add(Me.lblG1)
        Me.grpIP.Controls.Add(Me.Label81)
        Me.grpIP.Controls.Add(Me.txtMask4)
        Me.grpIP.Controls.Add(Me.txtMask3)
        Me.grpIP.Controls.Add(Me.txtMask2)
        Me.grpIP.Controls.Add(Me.lblM3)
        Me.grpIP.Controls.Add(Me.lblM2)
        Me.grpIP.Controls.Add(Me.txtMask1)
        Me.grpIP.Controls.Add(Me.lblM1)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.lblP3)
        Me.grpIP.Controls.Add(Me.lblMask)
        Me.grpIP.Controls.Add(Me.lblIP)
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
        'lblG3
        '
        Me.lblG3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblG3.AutoSize = True
        Me.lblG3.BackColor = System.Drawing.Color.White
        Me.lblG3.Location = New System.Drawing.Point(158, 72)
        Me.lblG3.Name = "lblG3"
        Me.lblG3.Size = New System.Drawing.Size(10, 14)
        Me.lblG3.TabIndex = 262
        Me.lblG3.Text = "."
        Me.lblG3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblG2
        '
        Me.lblG2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblG2.AutoSize = True
        Me.lblG2.BackColor = System.Drawing.Color.White
        Me.lblG2.Location = New System.Drawing.Point(126, 72)
        Me.lblG2.Name = "lblG2"
        Me.lblG2.Size = New System.Drawing.Size(10, 14)
        Me.lblG2.TabIndex = 261
        Me.lblG2.Text = "."
        Me.lblG2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblG1
        '
        Me.lblG1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblG1.AutoSize = True
        Me.lblG1.BackColor = System.Drawing.Color.White
        Me.lblG1.Location = New System.Drawing.Point(94, 72)
        Me.lblG1.Name = "lblG1"
        Me.lblG1.Size = New System.Drawing.Size(10, 14)
        Me.lblG1.TabIndex = 260
        Me.lblG1.Text = "."
        Me.lblG1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblM3
        '
        Me.lblM3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM3.AutoSize = True
        Me.lblM3.BackColor = System.Drawing.Color.White
        Me.lblM3.Location = New System.Drawing.Point(158, 46)
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Size = New System.Drawing.Size(10, 14)
        Me.lblM3.TabIndex = 253
        Me.lblM3.Text = "."
        Me.lblM3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblM2
        '
        Me.lblM2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM2.AutoSize = True
        Me.lblM2.BackColor = System.Drawing.Color.White
        Me.lblM2.Location = New System.Drawing.Point(126, 46)
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Size = New System.Drawing.Size(10, 14)
        Me.lblM2.TabIndex = 252
        Me.lblM2.Text = "."
        Me.lblM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblM1
        '
        Me.lblM1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM1.AutoSize = True
        Me.lblM1.BackColor = System.Drawing.Color.White
        Me.lblM1.Location = New System.Drawing.Point(94, 46)
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Size = New System.Drawing.Size(10, 14)
        Me.lblM1.TabIndex = 251
        Me.lblM1.Text = "."
        Me.lblM1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblIP
        '
        Me.lblIP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIP.Location = New System.Drawing.Point(12, 19)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(54, 15)
        Me.lblIP.TabIndex = 246
        Me.lblIP.Text = "IP"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grpARModules.Location = New System.Drawing.Point(12, 8)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(256, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1255 Modbus "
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
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label21.Location = New System.Drawing.Point(307, 16)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 101
        Me.Label21.Text = "00017"
        Me.ToolTip1.SetToolTip(Me.Label21, "Modbus address")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label26.Location = New System.Drawing.Point(267, 16)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 100
        Me.Label26.Text = "00018"
        Me.ToolTip1.SetToolTip(Me.Label26, "Modbus address")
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
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(58, 118)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 162
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 65535")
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
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label85.Location = New System.Drawing.Point(229, 16)
        Me.Label85.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 13)
        Me.Label85.TabIndex = 187
        Me.Label85.Text = "00019"
        Me.ToolTip1.SetToolTip(Me.Label85, "Modbus address")
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label86.Location = New System.Drawing.Point(189, 16)
        Me.Label86.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(37, 13)
        Me.Label86.TabIndex = 186
        Me.Label86.Text = "00020"
        Me.ToolTip1.SetToolTip(Me.Label86, "Modbus address")
        '
        'GridAI
        '
        Me.GridAI.AllowUserToAddRows = False
        Me.GridAI.AllowUserToDeleteRows = False
        Me.GridAI.AllowUserToResizeColumns = False
        Me.GridAI.AllowUserToResizeRows = False
        Me.GridAI.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle71.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.GridAI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column7, Me.Column8, Me.Column11, Me.Column12, Me.Column13, Me.Column14, Me.Column19, Me.Column20, Me.Column25, Me.Column26, Me.Column31, Me.Column32})
        Me.GridAI.Location = New System.Drawing.Point(12, 19)
        Me.GridAI.Name = "GridAI"
        Me.GridAI.RowHeadersWidth = 60
        Me.GridAI.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI.RowTemplate.Height = 20
        Me.GridAI.RowTemplate.ReadOnly = True
        Me.GridAI.Size = New System.Drawing.Size(578, 104)
        Me.GridAI.TabIndex = 191
        Me.ToolTip1.SetToolTip(Me.GridAI, "Modbus address")
        '
        'Column1
        '
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle72
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 46
        '
        'Column2
        '
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle73
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle74
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 52
        '
        'Column4
        '
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle75
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle76
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 52
        '
        'Column8
        '
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle77
        Me.Column8.HeaderText = "  "
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 26
        '
        'Column11
        '
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle78
        Me.Column11.HeaderText = "40161"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 46
        '
        'Column12
        '
        DataGridViewCellStyle79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle79
        Me.Column12.HeaderText = "  "
        Me.Column12.Name = "Column12"
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 19
        '
        'Column13
        '
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle80
        Me.Column13.HeaderText = "40609"
        Me.Column13.Name = "Column13"
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 65
        '
        'Column14
        '
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle81
        Me.Column14.HeaderText = "  "
        Me.Column14.Name = "Column14"
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Visible = False
        Me.Column14.Width = 5
        '
        'Column19
        '
        Me.Column19.HeaderText = "40705"
        Me.Column19.Name = "Column19"
        Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column19.Width = 62
        '
        'Column20
        '
        Me.Column20.HeaderText = " "
        Me.Column20.Name = "Column20"
        Me.Column20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column20.Visible = False
        Me.Column20.Width = 5
        '
        'Column25
        '
        Me.Column25.HeaderText = "40801"
        Me.Column25.Name = "Column25"
        Me.Column25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column25.Width = 61
        '
        'Column26
        '
        Me.Column26.HeaderText = " "
        Me.Column26.Name = "Column26"
        Me.Column26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column26.Visible = False
        Me.Column26.Width = 5
        '
        'Column31
        '
        Me.Column31.HeaderText = "40897"
        Me.Column31.Name = "Column31"
        Me.Column31.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column31.Width = 61
        '
        'Column32
        '
        Me.Column32.HeaderText = " "
        Me.Column32.Name = "Column32"
        Me.Column32.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column32.Visible = False
        Me.Column32.Width = 5
        '
        'cmdCommFailSafe1
        '
        Me.cmdCommFailSafe1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe1.Image = CType(resources.GetObject("cmdCommFailSafe1.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(104, 40)
        Me.cmdCommFailSafe1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe1.Name = "cmdCommFailSafe1"
        Me.cmdCommFailSafe1.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe1.TabIndex = 157
        Me.cmdCommFailSafe1.Text = "DO 1"
        Me.cmdCommFailSafe1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe1.UseVisualStyleBackColor = True
        '
        'lblGrpAI
        '
        Me.lblGrpAI.AutoSize = True
        Me.lblGrpAI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrpAI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblGrpAI.Location = New System.Drawing.Point(6, -1)
        Me.lblGrpAI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblGrpAI.Name = "lblGrpAI"
        Me.lblGrpAI.Size = New System.Drawing.Size(80, 15)
        Me.lblGrpAI.TabIndex = 180
        Me.lblGrpAI.Text = " Analog Input "
        Me.lblGrpAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpAI
        '
        Me.grpAI.Controls.Add(Me.GridAI)
        Me.grpAI.Controls.Add(Me.lblGrpAI)
        Me.grpAI.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.grpAI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpAI.Location = New System.Drawing.Point(12, 449)
        Me.grpAI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAI.Name = "grpAI"
        Me.grpAI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAI.Size = New System.Drawing.Size(603, 132)
        Me.grpAI.TabIndex = 63
        Me.grpAI.TabStop = False
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.Label85)
        Me.grpDO.Controls.Add(Me.Label86)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Controls.Add(Me.Label21)
        Me.grpDO.Controls.Add(Me.Label26)
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.Label28)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 292)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(508, 74)
        Me.grpDO.TabIndex = 26
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'cmdDO2
        '
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(227, 30)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 185
        Me.cmdDO2.Text = "DO 2"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        '
        'cmdDO3
        '
        Me.cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        Me.cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO3.Location = New System.Drawing.Point(188, 30)
        Me.cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO3.Name = "cmdDO3"
        Me.cmdDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO3.TabIndex = 184
        Me.cmdDO3.Text = "DO 3"
        Me.cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO3.UseVisualStyleBackColor = True
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(368, 40)
        Me.txtDO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDO.Name = "txtDO"
        Me.txtDO.ReadOnly = True
        Me.txtDO.Size = New System.Drawing.Size(100, 21)
        Me.txtDO.TabIndex = 49
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label28.Location = New System.Drawing.Point(365, 22)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(113, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Digital Output (Hex)"
        '
        'cmdDO0
        '
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(305, 30)
        Me.cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO0.Name = "cmdDO0"
        Me.cmdDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO0.TabIndex = 39
        Me.cmdDO0.Text = "DO 0"
        Me.cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO0.UseVisualStyleBackColor = True
        '
        'cmdDO1
        '
        Me.cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        Me.cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO1.Location = New System.Drawing.Point(266, 30)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.grpAI)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(762, 602)
        Me.picModule.TabIndex = 4
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(741, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 65
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.Label6)
        Me.grpDI.Controls.Add(Me.Label13)
        Me.grpDI.Controls.Add(Me.Label56)
        Me.grpDI.Controls.Add(Me.Label14)
        Me.grpDI.Controls.Add(Me.Label54)
        Me.grpDI.Controls.Add(Me.Label55)
        Me.grpDI.Controls.Add(Me.Label34)
        Me.grpDI.Controls.Add(Me.Label35)
        Me.grpDI.Controls.Add(Me.DiIndicator6)
        Me.grpDI.Controls.Add(Me.DiIndicator7)
        Me.grpDI.Controls.Add(Me.Label36)
        Me.grpDI.Controls.Add(Me.Label37)
        Me.grpDI.Controls.Add(Me.DiIndicator4)
        Me.grpDI.Controls.Add(Me.DiIndicator5)
        Me.grpDI.Controls.Add(Me.Label38)
        Me.grpDI.Controls.Add(Me.Label51)
        Me.grpDI.Controls.Add(Me.DiIndicator2)
        Me.grpDI.Controls.Add(Me.DiIndicator3)
        Me.grpDI.Controls.Add(Me.Label20)
        Me.grpDI.Controls.Add(Me.Label12)
        Me.grpDI.Controls.Add(Me.cmdDI1)
        Me.grpDI.Controls.Add(Me.picDI0)
        Me.grpDI.Controls.Add(Me.picDI1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.Label27)
        Me.grpDI.Controls.Add(Me.Label17)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 369)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(508, 74)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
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
        'DiIndicator6
        '
        Me.DiIndicator6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.DiIndicator6.Location = New System.Drawing.Point(72, 31)
        Me.DiIndicator6.Name = "DiIndicator6"
        Me.DiIndicator6.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator6.TabIndex = 191
        Me.DiIndicator6.TabStop = False
        '
        'DiIndicator7
        '
        Me.DiIndicator7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.DiIndicator7.Location = New System.Drawing.Point(33, 31)
        Me.DiIndicator7.Name = "DiIndicator7"
        Me.DiIndicator7.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator7.TabIndex = 190
        Me.DiIndicator7.TabStop = False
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
        'DiIndicator4
        '
        Me.DiIndicator4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.DiIndicator4.Location = New System.Drawing.Point(150, 31)
        Me.DiIndicator4.Name = "DiIndicator4"
        Me.DiIndicator4.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator4.TabIndex = 187
        Me.DiIndicator4.TabStop = False
        '
        'DiIndicator5
        '
        Me.DiIndicator5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.DiIndicator5.Location = New System.Drawing.Point(111, 31)
        Me.DiIndicator5.Name = "DiIndicator5"
        Me.DiIndicator5.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator5.TabIndex = 186
        Me.DiIndicator5.TabStop = False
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
        'DiIndicator2
        '
        Me.DiIndicator2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.DiIndicator2.Location = New System.Drawing.Point(228, 31)
        Me.DiIndicator2.Name = "DiIndicator2"
        Me.DiIndicator2.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator2.TabIndex = 183
        Me.DiIndicator2.TabStop = False
        '
        'DiIndicator3
        '
        Me.DiIndicator3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.DiIndicator3.Location = New System.Drawing.Point(189, 31)
        Me.DiIndicator3.Name = "DiIndicator3"
        Me.DiIndicator3.Size = New System.Drawing.Size(38, 35)
        Me.DiIndicator3.TabIndex = 182
        Me.DiIndicator3.TabStop = False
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
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(306, 31)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 51
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(267, 31)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 50
        Me.picDI1.TabStop = False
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
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabSettings)
        Me.SSTabModule.Controls.Add(Me.TabWiFi)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 8)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(460, 282)
        Me.SSTabModule.TabIndex = 25
        '
        'TabSettings
        '
        Me.TabSettings.BackColor = System.Drawing.SystemColors.Control
        Me.TabSettings.Controls.Add(Me.cmdUpdatePODO)
        Me.TabSettings.Controls.Add(Me.cmdRestorePODO)
        Me.TabSettings.Controls.Add(Me.cmdUpdateCFS)
        Me.TabSettings.Controls.Add(Me.cmdRestoreCFS)
        Me.TabSettings.Controls.Add(Me.grpPODO)
        Me.TabSettings.Controls.Add(Me.grpCFS)
        Me.TabSettings.Location = New System.Drawing.Point(4, 23)
        Me.TabSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.TabSettings.Size = New System.Drawing.Size(452, 255)
        Me.TabSettings.TabIndex = 0
        Me.TabSettings.Text = "System Settings"
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(350, 233)
        Me.cmdUpdatePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePODO.Name = "cmdUpdatePODO"
        Me.cmdUpdatePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePODO.TabIndex = 168
        Me.cmdUpdatePODO.Text = "Update"
        Me.cmdUpdatePODO.UseVisualStyleBackColor = True
        Me.cmdUpdatePODO.Visible = False
        '
        'cmdRestorePODO
        '
        Me.cmdRestorePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePODO.Location = New System.Drawing.Point(350, 208)
        Me.cmdRestorePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePODO.Name = "cmdRestorePODO"
        Me.cmdRestorePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePODO.TabIndex = 167
        Me.cmdRestorePODO.Text = "Restore"
        Me.cmdRestorePODO.UseVisualStyleBackColor = True
        Me.cmdRestorePODO.Visible = False
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(239, 205)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCFS.TabIndex = 166
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(139, 205)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreCFS.TabIndex = 165
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'grpPODO
        '
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO2)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO3)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.grpPODO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPODO.Location = New System.Drawing.Point(237, 16)
        Me.grpPODO.Name = "grpPODO"
        Me.grpPODO.Size = New System.Drawing.Size(186, 170)
        Me.grpPODO.TabIndex = 158
        Me.grpPODO.TabStop = False
        Me.grpPODO.Text = " Power On Digital Output "
        '
        'cmdPowerOnDO2
        '
        Me.cmdPowerOnDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO2.Image = CType(resources.GetObject("cmdPowerOnDO2.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO2.Location = New System.Drawing.Point(55, 51)
        Me.cmdPowerOnDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO2.Name = "cmdPowerOnDO2"
        Me.cmdPowerOnDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO2.TabIndex = 195
        Me.cmdPowerOnDO2.Text = "DO 2"
        Me.cmdPowerOnDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO2.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO3
        '
        Me.cmdPowerOnDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO3.Image = CType(resources.GetObject("cmdPowerOnDO3.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO3.Location = New System.Drawing.Point(16, 51)
        Me.cmdPowerOnDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO3.Name = "cmdPowerOnDO3"
        Me.cmdPowerOnDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO3.TabIndex = 194
        Me.cmdPowerOnDO3.Text = "DO 3"
        Me.cmdPowerOnDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO3.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO0
        '
        Me.cmdPowerOnDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO0.Image = CType(resources.GetObject("cmdPowerOnDO0.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(133, 51)
        Me.cmdPowerOnDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO0.Name = "cmdPowerOnDO0"
        Me.cmdPowerOnDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO0.TabIndex = 158
        Me.cmdPowerOnDO0.Text = "DO 0"
        Me.cmdPowerOnDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO0.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO1
        '
        Me.cmdPowerOnDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO1.Image = CType(resources.GetObject("cmdPowerOnDO1.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(94, 51)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 157
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'grpCFS
        '
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe2)
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe3)
        Me.grpCFS.Controls.Add(Me.Label19)
        Me.grpCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.grpCFS.Controls.Add(Me.Label18)
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.grpCFS.Location = New System.Drawing.Point(15, 16)
        Me.grpCFS.Name = "grpCFS"
        Me.grpCFS.Size = New System.Drawing.Size(207, 170)
        Me.grpCFS.TabIndex = 157
        Me.grpCFS.TabStop = False
        Me.grpCFS.Text = " Comm. Fail Safe "
        '
        'cmdCommFailSafe2
        '
        Me.cmdCommFailSafe2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe2.Image = CType(resources.GetObject("cmdCommFailSafe2.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe2.Location = New System.Drawing.Point(65, 40)
        Me.cmdCommFailSafe2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe2.Name = "cmdCommFailSafe2"
        Me.cmdCommFailSafe2.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe2.TabIndex = 189
        Me.cmdCommFailSafe2.Text = "DO 2"
        Me.cmdCommFailSafe2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe2.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe3
        '
        Me.cmdCommFailSafe3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe3.Image = CType(resources.GetObject("cmdCommFailSafe3.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe3.Location = New System.Drawing.Point(26, 40)
        Me.cmdCommFailSafe3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe3.Name = "cmdCommFailSafe3"
        Me.cmdCommFailSafe3.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe3.TabIndex = 188
        Me.cmdCommFailSafe3.Text = "DO 3"
        Me.cmdCommFailSafe3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe3.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(114, 121)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 15)
        Me.Label19.TabIndex = 166
        Me.Label19.Text = "msec"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(58, 101)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 165
        Me.Label18.Text = "Timeout Setting :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(143, 40)
        Me.cmdCommFailSafe0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe0.Name = "cmdCommFailSafe0"
        Me.cmdCommFailSafe0.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe0.TabIndex = 158
        Me.cmdCommFailSafe0.Text = "DO 0"
        Me.cmdCommFailSafe0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe0.UseVisualStyleBackColor = True
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'DigitalOutputForm4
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
        Me.Name = "DigitalOutputForm4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.TabWiFi.ResumeLayout(False)
        Me.TabWiFi.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        CType(Me.GridAI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAI.ResumeLayout(False)
        Me.grpAI.PerformLayout()
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.picModule.ResumeLayout(False)
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.DiIndicator6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiIndicator7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiIndicator4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiIndicator5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiIndicator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiIndicator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.grpPODO.ResumeLayout(False)
        Me.grpCFS.ResumeLayout(False)
        Me.grpCFS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
