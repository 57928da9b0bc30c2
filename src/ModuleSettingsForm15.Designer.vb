Partial Class ModuleSettingsForm15
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm15))
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtSSID = New System.Windows.Forms.TextBox()
        Me.txtOffTime = New System.Windows.Forms.TextBox()
        Me.txtOnTime = New System.Windows.Forms.TextBox()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.picModule = New System.Windows.Forms.Panel()
        Me.grpLocal = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLPort = New System.Windows.Forms.TextBox()
        Me.optUseIP = New System.Windows.Forms.RadioButton()
        Me.DhcpRadioButton = New System.Windows.Forms.RadioButton()
        Me.grpIP = New System.Windows.Forms.GroupBox()
        Me.txtIPL4 = New System.Windows.Forms.TextBox()
        Me.txtIPL3 = New System.Windows.Forms.TextBox()
        Me.txtIPL2 = New System.Windows.Forms.TextBox()
        Me.txtIPL1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGway4 = New System.Windows.Forms.TextBox()
        Me.txtGway3 = New System.Windows.Forms.TextBox()
        Me.txtGway2 = New System.Windows.Forms.TextBox()
        Me.GatewayLabel3 = New System.Windows.Forms.Label()
        Me.GatewayLabel2 = New System.Windows.Forms.Label()
        Me.txtGway1 = New System.Windows.Forms.TextBox()
        Me.GatewayLabel1 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtMask4 = New System.Windows.Forms.TextBox()
        Me.txtMask3 = New System.Windows.Forms.TextBox()
        Me.txtMask2 = New System.Windows.Forms.TextBox()
        Me.SubnetMaskLabel3 = New System.Windows.Forms.Label()
        Me.SubnetMaskLabel2 = New System.Windows.Forms.Label()
        Me.txtMask1 = New System.Windows.Forms.TextBox()
        Me.SubnetMaskLabel1 = New System.Windows.Forms.Label()
        Me.txtMask = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.grpRemote = New System.Windows.Forms.GroupBox()
        Me.lblAddress2 = New System.Windows.Forms.Label()
        Me.txtAddress2 = New System.Windows.Forms.TextBox()
        Me.txtIPR4 = New System.Windows.Forms.TextBox()
        Me.txtIPR3 = New System.Windows.Forms.TextBox()
        Me.txtIPR2 = New System.Windows.Forms.TextBox()
        Me.IpAddressLabel3 = New System.Windows.Forms.Label()
        Me.IpAddressLabel2 = New System.Windows.Forms.Label()
        Me.txtIPR1 = New System.Windows.Forms.TextBox()
        Me.IpAddressLabel1 = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtRPort = New System.Windows.Forms.TextBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtServerIP = New System.Windows.Forms.TextBox()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.cboSleep = New System.Windows.Forms.ComboBox()
        Me.txtWiFiKey = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpLED = New System.Windows.Forms.GroupBox()
        Me.lblMask = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.cboPower = New System.Windows.Forms.ComboBox()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.txtMAC = New System.Windows.Forms.TextBox()
        Me.lblMAC = New System.Windows.Forms.Label()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblSSID = New System.Windows.Forms.Label()
        Me.cmdUpdate = New System.Windows.Forms.Button()
        Me.picModule.SuspendLayout()
        Me.grpLocal.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.grpRemote.SuspendLayout()
        Me.grpLED.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(174, 21)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(254, 21)
        Me.txtSSID.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'txtOffTime
        '
        Me.txtOffTime.Location = New System.Drawing.Point(110, 46)
        Me.txtOffTime.MaxLength = 4
        Me.txtOffTime.Name = "txtOffTime"
        Me.txtOffTime.Size = New System.Drawing.Size(70, 21)
        Me.txtOffTime.TabIndex = 7
        Me.txtOffTime.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtOffTime, "10 ~ 9999")
        '
        'txtOnTime
        '
        Me.txtOnTime.Location = New System.Drawing.Point(110, 19)
        Me.txtOnTime.MaxLength = 4
        Me.txtOnTime.Name = "txtOnTime"
        Me.txtOnTime.Size = New System.Drawing.Size(70, 21)
        Me.txtOnTime.TabIndex = 6
        Me.txtOnTime.TabStop = False
        Me.ToolTip1.SetToolTip(Me.txtOnTime, "10 ~ 9999")
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(174, 157)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(70, 21)
        Me.txtID.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.txtID, "0 ~ 255")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(174, 49)
        Me.txtPassword.MaxLength = 32
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(254, 21)
        Me.txtPassword.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtPassword, "Enter 1 numeric or character at least")
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.grpLocal)
        Me.picModule.Controls.Add(Me.grpRemote)
        Me.picModule.Controls.Add(Me.lblLine2)
        Me.picModule.Controls.Add(Me.txtPassword)
        Me.picModule.Controls.Add(Me.cmdReset)
        Me.picModule.Controls.Add(Me.cboSleep)
        Me.picModule.Controls.Add(Me.txtWiFiKey)
        Me.picModule.Controls.Add(Me.Label1)
        Me.picModule.Controls.Add(Me.Label2)
        Me.picModule.Controls.Add(Me.grpLED)
        Me.picModule.Controls.Add(Me.txtID)
        Me.picModule.Controls.Add(Me.cboPower)
        Me.picModule.Controls.Add(Me.lblLine)
        Me.picModule.Controls.Add(Me.txtMAC)
        Me.picModule.Controls.Add(Me.txtSSID)
        Me.picModule.Controls.Add(Me.lblMAC)
        Me.picModule.Controls.Add(Me.lblPower)
        Me.picModule.Controls.Add(Me.lblID)
        Me.picModule.Controls.Add(Me.lblPassword)
        Me.picModule.Controls.Add(Me.lblSSID)
        Me.picModule.Controls.Add(Me.cmdUpdate)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 598)
        Me.picModule.TabIndex = 0
        '
        'grpLocal
        '
        Me.grpLocal.Controls.Add(Me.Label8)
        Me.grpLocal.Controls.Add(Me.txtLPort)
        Me.grpLocal.Controls.Add(Me.optUseIP)
        Me.grpLocal.Controls.Add(Me.DhcpRadioButton)
        Me.grpLocal.Controls.Add(Me.grpIP)
        Me.grpLocal.Location = New System.Drawing.Point(360, 360)
        Me.grpLocal.Name = "grpLocal"
        Me.grpLocal.Size = New System.Drawing.Size(365, 159)
        Me.grpLocal.TabIndex = 17
        Me.grpLocal.TabStop = False
        Me.grpLocal.Text = " Local "
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(247, 56)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 15)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Port"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(282, 53)
        Me.txtLPort.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(60, 21)
        Me.txtLPort.TabIndex = 33
        '
        'optUseIP
        '
        Me.optUseIP.AutoSize = True
        Me.optUseIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optUseIP.Location = New System.Drawing.Point(31, 40)
        Me.optUseIP.Name = "optUseIP"
        Me.optUseIP.Size = New System.Drawing.Size(84, 19)
        Me.optUseIP.TabIndex = 19
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'DhcpRadioButton
        '
        Me.DhcpRadioButton.AutoSize = True
        Me.DhcpRadioButton.Checked = True
        Me.DhcpRadioButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.DhcpRadioButton.Location = New System.Drawing.Point(31, 18)
        Me.DhcpRadioButton.Name = "DhcpRadioButton"
        Me.DhcpRadioButton.Size = New System.Drawing.Size(60, 19)
        Me.DhcpRadioButton.TabIndex = 18
        Me.DhcpRadioButton.TabStop = True
        Me.DhcpRadioButton.Text = "DHCP"
        Me.DhcpRadioButton.UseVisualStyleBackColor = True
        '
        'grpIP
        '
        Me.grpIP.Controls.Add(Me.txtIPL4)
        Me.grpIP.Controls.Add(Me.txtIPL3)
        Me.grpIP.Controls.Add(Me.txtIPL2)
        Me.grpIP.Controls.Add(Me.txtIPL1)
        Me.grpIP.Controls.Add(Me.Label3)
        Me.grpIP.Controls.Add(Me.Label4)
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
        Me.grpIP.Controls.Add(Me.SubnetMaskLabel3)
        Me.grpIP.Controls.Add(Me.SubnetMaskLabel2)
        Me.grpIP.Controls.Add(Me.txtMask1)
        Me.grpIP.Controls.Add(Me.SubnetMaskLabel1)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.Label5)
        Me.grpIP.Controls.Add(Me.Label6)
        Me.grpIP.Controls.Add(Me.Label7)
        Me.grpIP.Controls.Add(Me.txtIP)
        Me.grpIP.Controls.Add(Me.TextBox6)
        Me.grpIP.Location = New System.Drawing.Point(20, 43)
        Me.grpIP.Name = "grpIP"
        Me.grpIP.Size = New System.Drawing.Size(212, 98)
        Me.grpIP.TabIndex = 20
        Me.grpIP.TabStop = False
        Me.grpIP.Text = " "
        '
        'txtIPL4
        '
        Me.txtIPL4.BackColor = System.Drawing.Color.White
        Me.txtIPL4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPL4.Location = New System.Drawing.Point(165, 19)
        Me.txtIPL4.MaxLength = 3
        Me.txtIPL4.Name = "txtIPL4"
        Me.txtIPL4.Size = New System.Drawing.Size(27, 14)
        Me.txtIPL4.TabIndex = 24
        Me.txtIPL4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPL3
        '
        Me.txtIPL3.BackColor = System.Drawing.Color.White
        Me.txtIPL3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPL3.Location = New System.Drawing.Point(133, 19)
        Me.txtIPL3.MaxLength = 3
        Me.txtIPL3.Name = "txtIPL3"
        Me.txtIPL3.Size = New System.Drawing.Size(27, 14)
        Me.txtIPL3.TabIndex = 23
        Me.txtIPL3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPL2
        '
        Me.txtIPL2.BackColor = System.Drawing.Color.White
        Me.txtIPL2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPL2.Location = New System.Drawing.Point(101, 19)
        Me.txtIPL2.MaxLength = 3
        Me.txtIPL2.Name = "txtIPL2"
        Me.txtIPL2.Size = New System.Drawing.Size(27, 14)
        Me.txtIPL2.TabIndex = 22
        Me.txtIPL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPL1
        '
        Me.txtIPL1.BackColor = System.Drawing.Color.White
        Me.txtIPL1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPL1.Location = New System.Drawing.Point(69, 19)
        Me.txtIPL1.MaxLength = 3
        Me.txtIPL1.Name = "txtIPL1"
        Me.txtIPL1.Size = New System.Drawing.Size(27, 14)
        Me.txtIPL1.TabIndex = 21
        Me.txtIPL1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(126, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 15)
        Me.Label3.TabIndex = 249
        Me.Label3.Text = "."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(94, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 15)
        Me.Label4.TabIndex = 248
        Me.Label4.Text = "."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGway4
        '
        Me.txtGway4.BackColor = System.Drawing.Color.White
        Me.txtGway4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway4.Location = New System.Drawing.Point(165, 71)
        Me.txtGway4.MaxLength = 3
        Me.txtGway4.Name = "txtGway4"
        Me.txtGway4.Size = New System.Drawing.Size(27, 14)
        Me.txtGway4.TabIndex = 32
        Me.txtGway4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGway3
        '
        Me.txtGway3.BackColor = System.Drawing.Color.White
        Me.txtGway3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway3.Location = New System.Drawing.Point(133, 71)
        Me.txtGway3.MaxLength = 3
        Me.txtGway3.Name = "txtGway3"
        Me.txtGway3.Size = New System.Drawing.Size(27, 14)
        Me.txtGway3.TabIndex = 31
        Me.txtGway3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGway2
        '
        Me.txtGway2.BackColor = System.Drawing.Color.White
        Me.txtGway2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGway2.Location = New System.Drawing.Point(101, 71)
        Me.txtGway2.MaxLength = 3
        Me.txtGway2.Name = "txtGway2"
        Me.txtGway2.Size = New System.Drawing.Size(27, 14)
        Me.txtGway2.TabIndex = 30
        Me.txtGway2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GatewayLabel3
        '
        Me.GatewayLabel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel3.AutoSize = True
        Me.GatewayLabel3.BackColor = System.Drawing.Color.White
        Me.GatewayLabel3.Location = New System.Drawing.Point(158, 71)
        Me.GatewayLabel3.Name = "GatewayLabel3"
        Me.GatewayLabel3.Size = New System.Drawing.Size(10, 15)
        Me.GatewayLabel3.TabIndex = 262
        Me.GatewayLabel3.Text = "."
        Me.GatewayLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GatewayLabel2
        '
        Me.GatewayLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel2.AutoSize = True
        Me.GatewayLabel2.BackColor = System.Drawing.Color.White
        Me.GatewayLabel2.Location = New System.Drawing.Point(126, 71)
        Me.GatewayLabel2.Name = "GatewayLabel2"
        Me.GatewayLabel2.Size = New System.Drawing.Size(10, 15)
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
        Me.txtGway1.Size = New System.Drawing.Size(27, 14)
        Me.txtGway1.TabIndex = 29
        Me.txtGway1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GatewayLabel1
        '
        Me.GatewayLabel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GatewayLabel1.AutoSize = True
        Me.GatewayLabel1.BackColor = System.Drawing.Color.White
        Me.GatewayLabel1.Location = New System.Drawing.Point(94, 71)
        Me.GatewayLabel1.Name = "GatewayLabel1"
        Me.GatewayLabel1.Size = New System.Drawing.Size(10, 15)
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
        Me.txtMask4.Size = New System.Drawing.Size(27, 14)
        Me.txtMask4.TabIndex = 28
        Me.txtMask4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask3
        '
        Me.txtMask3.BackColor = System.Drawing.Color.White
        Me.txtMask3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask3.Location = New System.Drawing.Point(133, 45)
        Me.txtMask3.MaxLength = 3
        Me.txtMask3.Name = "txtMask3"
        Me.txtMask3.Size = New System.Drawing.Size(27, 14)
        Me.txtMask3.TabIndex = 27
        Me.txtMask3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask2
        '
        Me.txtMask2.BackColor = System.Drawing.Color.White
        Me.txtMask2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask2.Location = New System.Drawing.Point(101, 45)
        Me.txtMask2.MaxLength = 3
        Me.txtMask2.Name = "txtMask2"
        Me.txtMask2.Size = New System.Drawing.Size(27, 14)
        Me.txtMask2.TabIndex = 26
        Me.txtMask2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SubnetMaskLabel3
        '
        Me.SubnetMaskLabel3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SubnetMaskLabel3.AutoSize = True
        Me.SubnetMaskLabel3.BackColor = System.Drawing.Color.White
        Me.SubnetMaskLabel3.Location = New System.Drawing.Point(158, 45)
        Me.SubnetMaskLabel3.Name = "SubnetMaskLabel3"
        Me.SubnetMaskLabel3.Size = New System.Drawing.Size(10, 15)
        Me.SubnetMaskLabel3.TabIndex = 253
        Me.SubnetMaskLabel3.Text = "."
        Me.SubnetMaskLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SubnetMaskLabel2
        '
        Me.SubnetMaskLabel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SubnetMaskLabel2.AutoSize = True
        Me.SubnetMaskLabel2.BackColor = System.Drawing.Color.White
        Me.SubnetMaskLabel2.Location = New System.Drawing.Point(126, 45)
        Me.SubnetMaskLabel2.Name = "SubnetMaskLabel2"
        Me.SubnetMaskLabel2.Size = New System.Drawing.Size(10, 15)
        Me.SubnetMaskLabel2.TabIndex = 252
        Me.SubnetMaskLabel2.Text = "."
        Me.SubnetMaskLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask1
        '
        Me.txtMask1.BackColor = System.Drawing.Color.White
        Me.txtMask1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask1.Location = New System.Drawing.Point(69, 45)
        Me.txtMask1.MaxLength = 3
        Me.txtMask1.Name = "txtMask1"
        Me.txtMask1.Size = New System.Drawing.Size(27, 14)
        Me.txtMask1.TabIndex = 25
        Me.txtMask1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SubnetMaskLabel1
        '
        Me.SubnetMaskLabel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SubnetMaskLabel1.AutoSize = True
        Me.SubnetMaskLabel1.BackColor = System.Drawing.Color.White
        Me.SubnetMaskLabel1.Location = New System.Drawing.Point(94, 45)
        Me.SubnetMaskLabel1.Name = "SubnetMaskLabel1"
        Me.SubnetMaskLabel1.Size = New System.Drawing.Size(10, 15)
        Me.SubnetMaskLabel1.TabIndex = 251
        Me.SubnetMaskLabel1.Text = "."
        Me.SubnetMaskLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(158, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 15)
        Me.Label5.TabIndex = 250
        Me.Label5.Text = "."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.Location = New System.Drawing.Point(12, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 15)
        Me.Label6.TabIndex = 247
        Me.Label6.Text = "Mask"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.Location = New System.Drawing.Point(12, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 15)
        Me.Label7.TabIndex = 246
        Me.Label7.Text = "IP"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'grpRemote
        '
        Me.grpRemote.Controls.Add(Me.lblAddress2)
        Me.grpRemote.Controls.Add(Me.txtAddress2)
        Me.grpRemote.Controls.Add(Me.txtIPR4)
        Me.grpRemote.Controls.Add(Me.txtIPR3)
        Me.grpRemote.Controls.Add(Me.txtIPR2)
        Me.grpRemote.Controls.Add(Me.IpAddressLabel3)
        Me.grpRemote.Controls.Add(Me.IpAddressLabel2)
        Me.grpRemote.Controls.Add(Me.txtIPR1)
        Me.grpRemote.Controls.Add(Me.IpAddressLabel1)
        Me.grpRemote.Controls.Add(Me.lblPort)
        Me.grpRemote.Controls.Add(Me.txtRPort)
        Me.grpRemote.Controls.Add(Me.lblAddress)
        Me.grpRemote.Controls.Add(Me.txtServerIP)
        Me.grpRemote.Location = New System.Drawing.Point(46, 360)
        Me.grpRemote.Name = "grpRemote"
        Me.grpRemote.Size = New System.Drawing.Size(291, 159)
        Me.grpRemote.TabIndex = 10
        Me.grpRemote.TabStop = False
        Me.grpRemote.Text = " Remote "
        '
        'lblAddress2
        '
        Me.lblAddress2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress2.Location = New System.Drawing.Point(17, 99)
        Me.lblAddress2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(131, 15)
        Me.lblAddress2.TabIndex = 172
        Me.lblAddress2.Text = "Modbus Start Address"
        Me.lblAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(151, 96)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAddress2.MaxLength = 3
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(60, 21)
        Me.txtAddress2.TabIndex = 16
        '
        'txtIPR4
        '
        Me.txtIPR4.BackColor = System.Drawing.Color.White
        Me.txtIPR4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPR4.Location = New System.Drawing.Point(243, 41)
        Me.txtIPR4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIPR4.MaxLength = 3
        Me.txtIPR4.Name = "txtIPR4"
        Me.txtIPR4.Size = New System.Drawing.Size(27, 14)
        Me.txtIPR4.TabIndex = 14
        Me.txtIPR4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPR3
        '
        Me.txtIPR3.BackColor = System.Drawing.Color.White
        Me.txtIPR3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPR3.Location = New System.Drawing.Point(213, 41)
        Me.txtIPR3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIPR3.MaxLength = 3
        Me.txtIPR3.Name = "txtIPR3"
        Me.txtIPR3.Size = New System.Drawing.Size(27, 14)
        Me.txtIPR3.TabIndex = 13
        Me.txtIPR3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIPR2
        '
        Me.txtIPR2.BackColor = System.Drawing.Color.White
        Me.txtIPR2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPR2.Location = New System.Drawing.Point(182, 41)
        Me.txtIPR2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIPR2.MaxLength = 3
        Me.txtIPR2.Name = "txtIPR2"
        Me.txtIPR2.Size = New System.Drawing.Size(27, 14)
        Me.txtIPR2.TabIndex = 12
        Me.txtIPR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IpAddressLabel3
        '
        Me.IpAddressLabel3.BackColor = System.Drawing.Color.White
        Me.IpAddressLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IpAddressLabel3.Location = New System.Drawing.Point(236, 43)
        Me.IpAddressLabel3.Name = "IpAddressLabel3"
        Me.IpAddressLabel3.Size = New System.Drawing.Size(10, 14)
        Me.IpAddressLabel3.TabIndex = 170
        Me.IpAddressLabel3.Text = "."
        Me.IpAddressLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IpAddressLabel2
        '
        Me.IpAddressLabel2.BackColor = System.Drawing.Color.White
        Me.IpAddressLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IpAddressLabel2.Location = New System.Drawing.Point(206, 43)
        Me.IpAddressLabel2.Name = "IpAddressLabel2"
        Me.IpAddressLabel2.Size = New System.Drawing.Size(10, 14)
        Me.IpAddressLabel2.TabIndex = 169
        Me.IpAddressLabel2.Text = "."
        Me.IpAddressLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIPR1
        '
        Me.txtIPR1.BackColor = System.Drawing.Color.White
        Me.txtIPR1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIPR1.Location = New System.Drawing.Point(152, 41)
        Me.txtIPR1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIPR1.MaxLength = 3
        Me.txtIPR1.Name = "txtIPR1"
        Me.txtIPR1.Size = New System.Drawing.Size(27, 14)
        Me.txtIPR1.TabIndex = 11
        Me.txtIPR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IpAddressLabel1
        '
        Me.IpAddressLabel1.BackColor = System.Drawing.Color.White
        Me.IpAddressLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IpAddressLabel1.Location = New System.Drawing.Point(175, 43)
        Me.IpAddressLabel1.Name = "IpAddressLabel1"
        Me.IpAddressLabel1.Size = New System.Drawing.Size(10, 14)
        Me.IpAddressLabel1.TabIndex = 168
        Me.IpAddressLabel1.Text = "."
        Me.IpAddressLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(61, 70)
        Me.lblPort.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(87, 15)
        Me.lblPort.TabIndex = 166
        Me.lblPort.Text = "Port"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(151, 67)
        Me.txtRPort.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(60, 21)
        Me.txtRPort.TabIndex = 15
        '
        'lblAddress
        '
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(61, 41)
        Me.lblAddress.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(87, 15)
        Me.lblAddress.TabIndex = 160
        Me.lblAddress.Text = "IP Address"
        Me.lblAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtServerIP
        '
        Me.txtServerIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerIP.Location = New System.Drawing.Point(151, 38)
        Me.txtServerIP.Margin = New System.Windows.Forms.Padding(2)
        Me.txtServerIP.MaxLength = 0
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(120, 20)
        Me.txtServerIP.TabIndex = 167
        Me.txtServerIP.TabStop = False
        '
        'lblLine2
        '
        Me.lblLine2.Location = New System.Drawing.Point(46, 336)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(560, 15)
        Me.lblLine2.TabIndex = 145
        Me.lblLine2.Text = "------------------------------------------------------------------------------------------------------------------------------------------"
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdReset
        '
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.Location = New System.Drawing.Point(335, 538)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.Size = New System.Drawing.Size(97, 30)
        Me.cmdReset.TabIndex = 35
        Me.cmdReset.Text = "Factory Reset"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'cboSleep
        '
        Me.cboSleep.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSleep.FormattingEnabled = True
        Me.cboSleep.Items.AddRange(New Object() {"Disable", "30 sec", "  1 min", "  2 min", "  5 min", "10 min"})
        Me.cboSleep.Location = New System.Drawing.Point(174, 274)
        Me.cboSleep.Name = "cboSleep"
        Me.cboSleep.Size = New System.Drawing.Size(80, 23)
        Me.cboSleep.TabIndex = 8
        '
        'txtWiFiKey
        '
        Me.txtWiFiKey.Location = New System.Drawing.Point(174, 306)
        Me.txtWiFiKey.MaxLength = 6
        Me.txtWiFiKey.Name = "txtWiFiKey"
        Me.txtWiFiKey.Size = New System.Drawing.Size(120, 21)
        Me.txtWiFiKey.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(82, 278)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 15)
        Me.Label1.TabIndex = 142
        Me.Label1.Text = "Sleep Mode"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(47, 309)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 15)
        Me.Label2.TabIndex = 141
        Me.Label2.Text = "WIFI Key Password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpLED
        '
        Me.grpLED.Controls.Add(Me.txtOffTime)
        Me.grpLED.Controls.Add(Me.txtOnTime)
        Me.grpLED.Controls.Add(Me.lblMask)
        Me.grpLED.Controls.Add(Me.lblIP)
        Me.grpLED.Location = New System.Drawing.Point(64, 185)
        Me.grpLED.Name = "grpLED"
        Me.grpLED.Size = New System.Drawing.Size(364, 77)
        Me.grpLED.TabIndex = 5
        Me.grpLED.TabStop = False
        Me.grpLED.Text = " LED "
        '
        'lblMask
        '
        Me.lblMask.Location = New System.Drawing.Point(22, 49)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(87, 15)
        Me.lblMask.TabIndex = 106
        Me.lblMask.Text = "Off Time (ms)"
        Me.lblMask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.Location = New System.Drawing.Point(22, 22)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(87, 15)
        Me.lblIP.TabIndex = 105
        Me.lblIP.Text = "On Time (ms)"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPower
        '
        Me.cboPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPower.FormattingEnabled = True
        Me.cboPower.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboPower.Location = New System.Drawing.Point(174, 77)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(70, 23)
        Me.cboPower.TabIndex = 2
        '
        'lblLine
        '
        Me.lblLine.Location = New System.Drawing.Point(46, 135)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(560, 15)
        Me.lblLine.TabIndex = 138
        Me.lblLine.Text = "-------------------------------------------------------------------------------------------------------------------------------------------"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMAC
        '
        Me.txtMAC.Location = New System.Drawing.Point(174, 107)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(130, 21)
        Me.txtMAC.TabIndex = 3
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Location = New System.Drawing.Point(82, 108)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(87, 15)
        Me.lblMAC.TabIndex = 137
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPower
        '
        Me.lblPower.Location = New System.Drawing.Point(82, 80)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(87, 15)
        Me.lblPower.TabIndex = 136
        Me.lblPower.Text = "Tx Power"
        Me.lblPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(82, 160)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(87, 15)
        Me.lblID.TabIndex = 135
        Me.lblID.Text = "Device ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(82, 52)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(87, 15)
        Me.lblPassword.TabIndex = 133
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Location = New System.Drawing.Point(82, 24)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(87, 15)
        Me.lblSSID.TabIndex = 132
        Me.lblSSID.Text = "SSID"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdate.Location = New System.Drawing.Point(195, 538)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(97, 30)
        Me.cmdUpdate.TabIndex = 34
        Me.cmdUpdate.Text = "Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'ModuleSettingsForm15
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
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModuleSettingsForm15"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.picModule.PerformLayout()
        Me.grpLocal.ResumeLayout(False)
        Me.grpLocal.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.grpRemote.ResumeLayout(False)
        Me.grpRemote.PerformLayout()
        Me.grpLED.ResumeLayout(False)
        Me.grpLED.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
