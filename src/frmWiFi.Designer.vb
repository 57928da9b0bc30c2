<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiFi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWiFi))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cboMode = New System.Windows.Forms.ComboBox
        Me.lblMAC = New System.Windows.Forms.Label
        Me.lblPower = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.lblChannel = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSSID = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.chkEncryption = New System.Windows.Forms.CheckBox
        Me.txtSSID = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cboChannel = New System.Windows.Forms.ComboBox
        Me.txtMAC = New System.Windows.Forms.TextBox
        Me.lblLine = New System.Windows.Forms.Label
        Me.cboPower = New System.Windows.Forms.ComboBox
        Me.txtID = New System.Windows.Forms.TextBox
        Me.grpIP = New System.Windows.Forms.GroupBox
        Me.txtMask4 = New System.Windows.Forms.TextBox
        Me.txtMask3 = New System.Windows.Forms.TextBox
        Me.txtMask2 = New System.Windows.Forms.TextBox
        Me.lblM3 = New System.Windows.Forms.Label
        Me.lblM2 = New System.Windows.Forms.Label
        Me.txtMask1 = New System.Windows.Forms.TextBox
        Me.lblM1 = New System.Windows.Forms.Label
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblP2 = New System.Windows.Forms.Label
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblP1 = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.lblMask = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
        Me.optDHCP = New System.Windows.Forms.RadioButton
        Me.grpPort = New System.Windows.Forms.GroupBox
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.txtLPort = New System.Windows.Forms.TextBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.lblLPort = New System.Windows.Forms.Label
        Me.optUseIP = New System.Windows.Forms.RadioButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTip = New System.Windows.Forms.Label
        Me.grpIP.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(292, 428)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 30)
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(170, 428)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 30)
        Me.cmdOK.TabIndex = 20
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cboMode
        '
        Me.cboMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"Server", "Station", "Groups", "Remote", "Slave"})
        Me.cboMode.Location = New System.Drawing.Point(168, 17)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(80, 23)
        Me.cboMode.TabIndex = 0
        Me.cboMode.Text = "Server"
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(76, 181)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(87, 15)
        Me.lblMAC.TabIndex = 109
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPower
        '
        Me.lblPower.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPower.Location = New System.Drawing.Point(76, 125)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(87, 15)
        Me.lblPower.TabIndex = 108
        Me.lblPower.Text = "Tx Power"
        Me.lblPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(76, 225)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(87, 15)
        Me.lblID.TabIndex = 105
        Me.lblID.Text = "Device ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannel
        '
        Me.lblChannel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChannel.Location = New System.Drawing.Point(76, 153)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.Size = New System.Drawing.Size(87, 15)
        Me.lblChannel.TabIndex = 102
        Me.lblChannel.Text = "Channel"
        Me.lblChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(76, 98)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(87, 15)
        Me.lblPassword.TabIndex = 101
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(76, 72)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(87, 15)
        Me.lblSSID.TabIndex = 100
        Me.lblSSID.Text = "SSID"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMode.Location = New System.Drawing.Point(76, 21)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(87, 15)
        Me.lblMode.TabIndex = 98
        Me.lblMode.Text = "Device Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEncryption
        '
        Me.chkEncryption.AutoSize = True
        Me.chkEncryption.Location = New System.Drawing.Point(168, 45)
        Me.chkEncryption.Name = "chkEncryption"
        Me.chkEncryption.Size = New System.Drawing.Size(172, 19)
        Me.chkEncryption.TabIndex = 1
        Me.chkEncryption.Text = "Encryption(WPA2) Enabled"
        Me.chkEncryption.UseVisualStyleBackColor = True
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(168, 69)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(210, 21)
        Me.txtSSID.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(168, 95)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(210, 21)
        Me.txtPassword.TabIndex = 3
        '
        'cboChannel
        '
        Me.cboChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChannel.FormattingEnabled = True
        Me.cboChannel.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"})
        Me.cboChannel.Location = New System.Drawing.Point(168, 149)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(70, 23)
        Me.cboChannel.TabIndex = 5
        Me.cboChannel.Text = "Auto"
        '
        'txtMAC
        '
        Me.txtMAC.Location = New System.Drawing.Point(168, 178)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(130, 21)
        Me.txtMAC.TabIndex = 6
        '
        'lblLine
        '
        Me.lblLine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLine.AutoSize = True
        Me.lblLine.Location = New System.Drawing.Point(50, 202)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.Size = New System.Drawing.Size(435, 15)
        Me.lblLine.TabIndex = 116
        Me.lblLine.Text = "-----------------------------------------------------------------------------------------------------------"
        Me.lblLine.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPower
        '
        Me.cboPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPower.FormattingEnabled = True
        Me.cboPower.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboPower.Location = New System.Drawing.Point(168, 121)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(70, 23)
        Me.cboPower.TabIndex = 4
        Me.cboPower.Text = "Auto"
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(168, 221)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(70, 21)
        Me.txtID.TabIndex = 7
        '
        'grpIP
        '
        Me.grpIP.Controls.Add(Me.txtMask4)
        Me.grpIP.Controls.Add(Me.txtMask3)
        Me.grpIP.Controls.Add(Me.txtMask2)
        Me.grpIP.Controls.Add(Me.lblM3)
        Me.grpIP.Controls.Add(Me.lblM2)
        Me.grpIP.Controls.Add(Me.txtMask1)
        Me.grpIP.Controls.Add(Me.lblM1)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.txtIP4)
        Me.grpIP.Controls.Add(Me.txtIP3)
        Me.grpIP.Controls.Add(Me.txtIP2)
        Me.grpIP.Controls.Add(Me.lblP3)
        Me.grpIP.Controls.Add(Me.lblP2)
        Me.grpIP.Controls.Add(Me.txtIP1)
        Me.grpIP.Controls.Add(Me.lblP1)
        Me.grpIP.Controls.Add(Me.txtIP)
        Me.grpIP.Controls.Add(Me.lblMask)
        Me.grpIP.Controls.Add(Me.lblIP)
        Me.grpIP.Location = New System.Drawing.Point(58, 281)
        Me.grpIP.Name = "grpIP"
        Me.grpIP.Size = New System.Drawing.Size(416, 75)
        Me.grpIP.TabIndex = 10
        Me.grpIP.TabStop = False
        Me.grpIP.Text = " "
        '
        'txtMask4
        '
        Me.txtMask4.BackColor = System.Drawing.Color.White
        Me.txtMask4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask4.Location = New System.Drawing.Point(208, 49)
        Me.txtMask4.MaxLength = 3
        Me.txtMask4.Name = "txtMask4"
        Me.txtMask4.Size = New System.Drawing.Size(26, 14)
        Me.txtMask4.TabIndex = 18
        Me.txtMask4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask3
        '
        Me.txtMask3.BackColor = System.Drawing.Color.White
        Me.txtMask3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask3.Location = New System.Drawing.Point(177, 49)
        Me.txtMask3.MaxLength = 3
        Me.txtMask3.Name = "txtMask3"
        Me.txtMask3.Size = New System.Drawing.Size(26, 14)
        Me.txtMask3.TabIndex = 17
        Me.txtMask3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMask2
        '
        Me.txtMask2.BackColor = System.Drawing.Color.White
        Me.txtMask2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask2.Location = New System.Drawing.Point(146, 49)
        Me.txtMask2.MaxLength = 3
        Me.txtMask2.Name = "txtMask2"
        Me.txtMask2.Size = New System.Drawing.Size(26, 14)
        Me.txtMask2.TabIndex = 16
        Me.txtMask2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblM3
        '
        Me.lblM3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM3.AutoSize = True
        Me.lblM3.BackColor = System.Drawing.Color.White
        Me.lblM3.Location = New System.Drawing.Point(201, 49)
        Me.lblM3.Name = "lblM3"
        Me.lblM3.Size = New System.Drawing.Size(10, 15)
        Me.lblM3.TabIndex = 121
        Me.lblM3.Text = "."
        Me.lblM3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblM2
        '
        Me.lblM2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM2.AutoSize = True
        Me.lblM2.BackColor = System.Drawing.Color.White
        Me.lblM2.Location = New System.Drawing.Point(170, 49)
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Size = New System.Drawing.Size(10, 15)
        Me.lblM2.TabIndex = 120
        Me.lblM2.Text = "."
        Me.lblM2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask1
        '
        Me.txtMask1.BackColor = System.Drawing.Color.White
        Me.txtMask1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMask1.Location = New System.Drawing.Point(115, 49)
        Me.txtMask1.MaxLength = 3
        Me.txtMask1.Name = "txtMask1"
        Me.txtMask1.Size = New System.Drawing.Size(26, 14)
        Me.txtMask1.TabIndex = 15
        Me.txtMask1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblM1
        '
        Me.lblM1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM1.AutoSize = True
        Me.lblM1.BackColor = System.Drawing.Color.White
        Me.lblM1.Location = New System.Drawing.Point(139, 49)
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Size = New System.Drawing.Size(10, 15)
        Me.lblM1.TabIndex = 119
        Me.lblM1.Text = "."
        Me.lblM1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMask
        '
        Me.txtMask.Location = New System.Drawing.Point(112, 46)
        Me.txtMask.Name = "txtMask"
        Me.txtMask.Size = New System.Drawing.Size(125, 21)
        Me.txtMask.TabIndex = 200
        Me.txtMask.TabStop = False
        '
        'txtIP4
        '
        Me.txtIP4.BackColor = System.Drawing.Color.White
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(208, 23)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(26, 14)
        Me.txtIP4.TabIndex = 14
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP3
        '
        Me.txtIP3.BackColor = System.Drawing.Color.White
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(177, 23)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(26, 14)
        Me.txtIP3.TabIndex = 13
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.BackColor = System.Drawing.Color.White
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(146, 23)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(26, 14)
        Me.txtIP2.TabIndex = 12
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP3
        '
        Me.lblP3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP3.AutoSize = True
        Me.lblP3.BackColor = System.Drawing.Color.White
        Me.lblP3.Location = New System.Drawing.Point(201, 23)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(10, 15)
        Me.lblP3.TabIndex = 113
        Me.lblP3.Text = "."
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP2
        '
        Me.lblP2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP2.AutoSize = True
        Me.lblP2.BackColor = System.Drawing.Color.White
        Me.lblP2.Location = New System.Drawing.Point(170, 23)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(10, 15)
        Me.lblP2.TabIndex = 112
        Me.lblP2.Text = "."
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP1
        '
        Me.txtIP1.BackColor = System.Drawing.Color.White
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(115, 23)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(26, 14)
        Me.txtIP1.TabIndex = 11
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP1
        '
        Me.lblP1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP1.AutoSize = True
        Me.lblP1.BackColor = System.Drawing.Color.White
        Me.lblP1.Location = New System.Drawing.Point(139, 23)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(10, 15)
        Me.lblP1.TabIndex = 111
        Me.lblP1.Text = "."
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(112, 20)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(125, 21)
        Me.txtIP.TabIndex = 100
        Me.txtIP.TabStop = False
        '
        'lblMask
        '
        Me.lblMask.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMask.Location = New System.Drawing.Point(20, 49)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(87, 15)
        Me.lblMask.TabIndex = 106
        Me.lblMask.Text = "Mask"
        Me.lblMask.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIP.Location = New System.Drawing.Point(20, 23)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(87, 15)
        Me.lblIP.TabIndex = 105
        Me.lblIP.Text = "IP"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optDHCP
        '
        Me.optDHCP.AutoSize = True
        Me.optDHCP.Checked = True
        Me.optDHCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optDHCP.Location = New System.Drawing.Point(72, 256)
        Me.optDHCP.Name = "optDHCP"
        Me.optDHCP.Size = New System.Drawing.Size(60, 19)
        Me.optDHCP.TabIndex = 8
        Me.optDHCP.TabStop = True
        Me.optDHCP.Text = "DHCP"
        Me.optDHCP.UseVisualStyleBackColor = True
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtRPort)
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblRPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(58, 361)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(416, 50)
        Me.grpPort.TabIndex = 19
        Me.grpPort.TabStop = False
        Me.grpPort.Text = " Port "
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(294, 18)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(70, 21)
        Me.txtRPort.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.txtRPort, "1 ~ 65535")
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(110, 18)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(70, 21)
        Me.txtLPort.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtLPort, "1 ~ 65535")
        '
        'lblRPort
        '
        Me.lblRPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRPort.Location = New System.Drawing.Point(204, 21)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(87, 15)
        Me.lblRPort.TabIndex = 111
        Me.lblRPort.Text = "Remote"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLPort
        '
        Me.lblLPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLPort.Location = New System.Drawing.Point(20, 21)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(87, 15)
        Me.lblLPort.TabIndex = 107
        Me.lblLPort.Text = "Local"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optUseIP
        '
        Me.optUseIP.AutoSize = True
        Me.optUseIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optUseIP.Location = New System.Drawing.Point(72, 278)
        Me.optUseIP.Name = "optUseIP"
        Me.optUseIP.Size = New System.Drawing.Size(84, 19)
        Me.optUseIP.TabIndex = 9
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'lblTip
        '
        Me.lblTip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTip.Location = New System.Drawing.Point(378, 98)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(84, 15)
        Me.lblTip.TabIndex = 229
        Me.lblTip.Text = "(0~9,a~z,A~Z)"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmWiFi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 478)
        Me.ControlBox = False
        Me.Controls.Add(Me.optUseIP)
        Me.Controls.Add(Me.grpPort)
        Me.Controls.Add(Me.optDHCP)
        Me.Controls.Add(Me.grpIP)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.cboPower)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.txtMAC)
        Me.Controls.Add(Me.cboChannel)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtSSID)
        Me.Controls.Add(Me.chkEncryption)
        Me.Controls.Add(Me.lblMAC)
        Me.Controls.Add(Me.lblPower)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblChannel)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblSSID)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.cboMode)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblTip)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmWiFi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WiFi Settings"
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblMAC As System.Windows.Forms.Label
    Friend WithEvents lblPower As System.Windows.Forms.Label
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents lblChannel As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblSSID As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents chkEncryption As System.Windows.Forms.CheckBox
    Friend WithEvents txtSSID As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents txtMAC As System.Windows.Forms.TextBox
    Friend WithEvents lblLine As System.Windows.Forms.Label
    Friend WithEvents cboPower As System.Windows.Forms.ComboBox
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents grpIP As System.Windows.Forms.GroupBox
    Friend WithEvents lblMask As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents optDHCP As System.Windows.Forms.RadioButton
    Friend WithEvents grpPort As System.Windows.Forms.GroupBox
    Friend WithEvents lblRPort As System.Windows.Forms.Label
    Friend WithEvents lblLPort As System.Windows.Forms.Label
    Friend WithEvents optUseIP As System.Windows.Forms.RadioButton
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtRPort As System.Windows.Forms.TextBox
    Friend WithEvents txtLPort As System.Windows.Forms.TextBox
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents lblP3 As System.Windows.Forms.Label
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents txtMask4 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask3 As System.Windows.Forms.TextBox
    Friend WithEvents txtMask2 As System.Windows.Forms.TextBox
    Friend WithEvents lblM3 As System.Windows.Forms.Label
    Friend WithEvents lblM2 As System.Windows.Forms.Label
    Friend WithEvents txtMask1 As System.Windows.Forms.TextBox
    Friend WithEvents lblM1 As System.Windows.Forms.Label
    Friend WithEvents txtMask As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblTip As System.Windows.Forms.Label
End Class
