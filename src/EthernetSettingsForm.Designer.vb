Partial Class EthernetSettingsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EthernetSettingsForm))
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpDO = New System.Windows.Forms.GroupBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmdDO2 = New System.Windows.Forms.Button
        Me.cmdDO3 = New System.Windows.Forms.Button
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.DigitalInputPictureBoxSix = New System.Windows.Forms.PictureBox
        Me.DigitalInputPictureBoxSeven = New System.Windows.Forms.PictureBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.DigitalInputPictureBoxFour = New System.Windows.Forms.PictureBox
        Me.DigitalInputPictureBoxFive = New System.Windows.Forms.PictureBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.DigitalInputPictureBoxTwo = New System.Windows.Forms.PictureBox
        Me.DigitalInputPictureBoxThree = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdDI1 = New System.Windows.Forms.Label
        Me.picDI0 = New System.Windows.Forms.PictureBox
        Me.picDI1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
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
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.TabEthernet = New System.Windows.Forms.TabPage
        Me.lblAutoSec = New System.Windows.Forms.Label
        Me.lblAuto = New System.Windows.Forms.Label
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.txtAuto = New System.Windows.Forms.TextBox
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.lnkToIP = New System.Windows.Forms.LinkLabel
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtSSID = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSSID = New System.Windows.Forms.Label
        Me.grpPort = New System.Windows.Forms.GroupBox
        Me.txtLPort = New System.Windows.Forms.TextBox
        Me.lblLPort = New System.Windows.Forms.Label
        Me.cmdUpdateEthernet = New System.Windows.Forms.Button
        Me.cmdRestoreEthernet = New System.Windows.Forms.Button
        Me.cboProtocolEthernet = New System.Windows.Forms.ComboBox
        Me.Label82 = New System.Windows.Forms.Label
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
        Me.MaskOneLabel = New System.Windows.Forms.Label
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.lblIP = New System.Windows.Forms.Label
        Me.txtIP = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.txtMAC = New System.Windows.Forms.TextBox
        Me.lblMAC = New System.Windows.Forms.Label
        Me.TabAlias = New System.Windows.Forms.TabPage
        Me.cmdClearAlias = New System.Windows.Forms.Button
        Me.cmdDefaultAlias = New System.Windows.Forms.Button
        Me.cmdRestoreAlias = New System.Windows.Forms.Button
        Me.cmdUpdateAlias = New System.Windows.Forms.Button
        Me.grpDIAlias = New System.Windows.Forms.GroupBox
        Me.txtDI7 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDI6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDI5 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDI4 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDI3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDI2 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDI1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDI0 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.grpDOAlias = New System.Windows.Forms.GroupBox
        Me.txtDQ3 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDQ2 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtDQ1 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtDQ0 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.txtStop1188 = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtProtocol1188 = New System.Windows.Forms.TextBox
        Me.txtData1188 = New System.Windows.Forms.TextBox
        Me.txtParity1188 = New System.Windows.Forms.TextBox
        Me.txtDec1188 = New System.Windows.Forms.TextBox
        Me.txtBaudRate1188 = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.txtHex1188 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.grpDO.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.DigitalInputPictureBoxSix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPictureBoxSeven, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPictureBoxFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPictureBoxFive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPictureBoxTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPictureBoxThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabModule.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.grpPODO.SuspendLayout()
        Me.grpCFS.SuspendLayout()
        Me.TabEthernet.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.TabAlias.SuspendLayout()
        Me.grpDIAlias.SuspendLayout()
        Me.grpDOAlias.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 585)
        Me.picModule.TabIndex = 4
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(745, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 65
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.Label85)
        Me.grpDO.Controls.Add(Me.Label86)
        Me.grpDO.Controls.Add(Me.Label6)
        Me.grpDO.Controls.Add(Me.Label13)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.Label28)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 298)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(508, 75)
        Me.grpDO.TabIndex = 26
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label85.Location = New System.Drawing.Point(229, 16)
        Me.Label85.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 13)
        Me.Label85.TabIndex = 183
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
        Me.Label86.TabIndex = 182
        Me.Label86.Text = "00020"
        Me.ToolTip1.SetToolTip(Me.Label86, "Modbus address")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label6.Location = New System.Drawing.Point(307, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "00017"
        Me.ToolTip1.SetToolTip(Me.Label6, "Modbus address")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label13.Location = New System.Drawing.Point(267, 16)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "00018"
        Me.ToolTip1.SetToolTip(Me.Label13, "Modbus address")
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
        Me.cmdDO2.TabIndex = 107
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
        Me.cmdDO3.TabIndex = 106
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
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.Label58)
        Me.grpDI.Controls.Add(Me.Label59)
        Me.grpDI.Controls.Add(Me.Label56)
        Me.grpDI.Controls.Add(Me.Label57)
        Me.grpDI.Controls.Add(Me.Label54)
        Me.grpDI.Controls.Add(Me.Label55)
        Me.grpDI.Controls.Add(Me.Label34)
        Me.grpDI.Controls.Add(Me.Label35)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxSix)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxSeven)
        Me.grpDI.Controls.Add(Me.Label36)
        Me.grpDI.Controls.Add(Me.Label37)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxFour)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxFive)
        Me.grpDI.Controls.Add(Me.Label38)
        Me.grpDI.Controls.Add(Me.Label51)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxTwo)
        Me.grpDI.Controls.Add(Me.DigitalInputPictureBoxThree)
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
        Me.grpDI.Location = New System.Drawing.Point(12, 378)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(508, 75)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label58.Location = New System.Drawing.Point(73, 16)
        Me.Label58.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(37, 13)
        Me.Label58.TabIndex = 181
        Me.Label58.Text = "00007"
        Me.ToolTip1.SetToolTip(Me.Label58, "Modbus address")
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label59.Location = New System.Drawing.Point(33, 16)
        Me.Label59.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(37, 13)
        Me.Label59.TabIndex = 180
        Me.Label59.Text = "00008"
        Me.ToolTip1.SetToolTip(Me.Label59, "Modbus address")
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label56.Location = New System.Drawing.Point(151, 16)
        Me.Label56.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(37, 13)
        Me.Label56.TabIndex = 179
        Me.Label56.Text = "00005"
        Me.ToolTip1.SetToolTip(Me.Label56, "Modbus address")
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label57.Location = New System.Drawing.Point(111, 16)
        Me.Label57.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 13)
        Me.Label57.TabIndex = 178
        Me.Label57.Text = "00006"
        Me.ToolTip1.SetToolTip(Me.Label57, "Modbus address")
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label54.Location = New System.Drawing.Point(229, 16)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(37, 13)
        Me.Label54.TabIndex = 177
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
        Me.Label55.TabIndex = 176
        Me.Label55.Text = "00004"
        Me.ToolTip1.SetToolTip(Me.Label55, "Modbus address")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label34.Location = New System.Drawing.Point(79, 51)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 12)
        Me.Label34.TabIndex = 157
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
        Me.Label35.TabIndex = 156
        Me.Label35.Text = "DI 7"
        '
        'DigitalInputPictureBoxSix
        '
        Me.DigitalInputPictureBoxSix.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxSix.Location = New System.Drawing.Point(72, 31)
        Me.DigitalInputPictureBoxSix.Name = "picDI6"
        Me.DigitalInputPictureBoxSix.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxSix.TabIndex = 155
        Me.DigitalInputPictureBoxSix.TabStop = False
        '
        'DigitalInputPictureBoxSeven
        '
        Me.DigitalInputPictureBoxSeven.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxSeven.Location = New System.Drawing.Point(33, 31)
        Me.DigitalInputPictureBoxSeven.Name = "picDI7"
        Me.DigitalInputPictureBoxSeven.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxSeven.TabIndex = 154
        Me.DigitalInputPictureBoxSeven.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label36.Location = New System.Drawing.Point(157, 51)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 12)
        Me.Label36.TabIndex = 153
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
        Me.Label37.TabIndex = 152
        Me.Label37.Text = "DI 5"
        '
        'DigitalInputPictureBoxFour
        '
        Me.DigitalInputPictureBoxFour.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxFour.Location = New System.Drawing.Point(150, 31)
        Me.DigitalInputPictureBoxFour.Name = "picDI4"
        Me.DigitalInputPictureBoxFour.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxFour.TabIndex = 151
        Me.DigitalInputPictureBoxFour.TabStop = False
        '
        'DigitalInputPictureBoxFive
        '
        Me.DigitalInputPictureBoxFive.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxFive.Location = New System.Drawing.Point(111, 31)
        Me.DigitalInputPictureBoxFive.Name = "picDI5"
        Me.DigitalInputPictureBoxFive.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxFive.TabIndex = 150
        Me.DigitalInputPictureBoxFive.TabStop = False
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label38.Location = New System.Drawing.Point(235, 51)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(23, 12)
        Me.Label38.TabIndex = 149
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
        Me.Label51.TabIndex = 148
        Me.Label51.Text = "DI 3"
        '
        'DigitalInputPictureBoxTwo
        '
        Me.DigitalInputPictureBoxTwo.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxTwo.Location = New System.Drawing.Point(228, 31)
        Me.DigitalInputPictureBoxTwo.Name = "picDI2"
        Me.DigitalInputPictureBoxTwo.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxTwo.TabIndex = 147
        Me.DigitalInputPictureBoxTwo.TabStop = False
        '
        'DigitalInputPictureBoxThree
        '
        Me.DigitalInputPictureBoxThree.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.DigitalInputPictureBoxThree.Location = New System.Drawing.Point(189, 31)
        Me.DigitalInputPictureBoxThree.Name = "picDI3"
        Me.DigitalInputPictureBoxThree.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPictureBoxThree.TabIndex = 146
        Me.DigitalInputPictureBoxThree.TabStop = False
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
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(365, 22)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 15)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "Digital Input (Hex)"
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
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabSettings)
        Me.SSTabModule.Controls.Add(Me.TabEthernet)
        Me.SSTabModule.Controls.Add(Me.TabAlias)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 12)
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
        Me.cmdUpdatePODO.TabIndex = 174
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
        Me.cmdRestorePODO.TabIndex = 173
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
        Me.cmdUpdateCFS.TabIndex = 172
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
        Me.cmdRestoreCFS.TabIndex = 171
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
        Me.grpPODO.TabIndex = 170
        Me.grpPODO.TabStop = False
        Me.grpPODO.Text = " Power On Output "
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
        Me.cmdPowerOnDO2.TabIndex = 193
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
        Me.cmdPowerOnDO3.TabIndex = 192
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
        Me.grpCFS.TabIndex = 169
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
        Me.cmdCommFailSafe2.TabIndex = 187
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
        Me.cmdCommFailSafe3.TabIndex = 186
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
        'TabEthernet
        '
        Me.TabEthernet.BackColor = System.Drawing.SystemColors.Control
        Me.TabEthernet.Controls.Add(Me.lblAutoSec)
        Me.TabEthernet.Controls.Add(Me.lblAuto)
        Me.TabEthernet.Controls.Add(Me.chkAuto)
        Me.TabEthernet.Controls.Add(Me.txtAuto)
        Me.TabEthernet.Controls.Add(Me.txtRPort)
        Me.TabEthernet.Controls.Add(Me.lblRPort)
        Me.TabEthernet.Controls.Add(Me.lnkToIP)
        Me.TabEthernet.Controls.Add(Me.txtPassword)
        Me.TabEthernet.Controls.Add(Me.txtSSID)
        Me.TabEthernet.Controls.Add(Me.lblPassword)
        Me.TabEthernet.Controls.Add(Me.lblSSID)
        Me.TabEthernet.Controls.Add(Me.grpPort)
        Me.TabEthernet.Controls.Add(Me.cmdUpdateEthernet)
        Me.TabEthernet.Controls.Add(Me.cmdRestoreEthernet)
        Me.TabEthernet.Controls.Add(Me.cboProtocolEthernet)
        Me.TabEthernet.Controls.Add(Me.Label82)
        Me.TabEthernet.Controls.Add(Me.txtID)
        Me.TabEthernet.Controls.Add(Me.lblID)
        Me.TabEthernet.Controls.Add(Me.optUseIP)
        Me.TabEthernet.Controls.Add(Me.optDHCP)
        Me.TabEthernet.Controls.Add(Me.grpIP)
        Me.TabEthernet.Controls.Add(Me.txtMAC)
        Me.TabEthernet.Controls.Add(Me.lblMAC)
        Me.TabEthernet.Location = New System.Drawing.Point(4, 23)
        Me.TabEthernet.Name = "TabEthernet"
        Me.TabEthernet.Size = New System.Drawing.Size(452, 255)
        Me.TabEthernet.TabIndex = 5
        Me.TabEthernet.Text = " Ethernet Settings"
        '
        'lblAutoSec
        '
        Me.lblAutoSec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAutoSec.AutoSize = True
        Me.lblAutoSec.Location = New System.Drawing.Point(406, 106)
        Me.lblAutoSec.Name = "lblAutoSec"
        Me.lblAutoSec.Size = New System.Drawing.Size(25, 14)
        Me.lblAutoSec.TabIndex = 242
        Me.lblAutoSec.Text = "sec"
        Me.lblAutoSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuto
        '
        Me.lblAuto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAuto.Location = New System.Drawing.Point(240, 106)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(90, 15)
        Me.lblAuto.TabIndex = 241
        Me.lblAuto.Text = "Auto Reconnect"
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(332, 107)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(15, 14)
        Me.chkAuto.TabIndex = 240
        Me.chkAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtAuto
        '
        Me.txtAuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuto.Location = New System.Drawing.Point(351, 103)
        Me.txtAuto.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAuto.MaxLength = 3
        Me.txtAuto.Name = "txtAuto"
        Me.txtAuto.Size = New System.Drawing.Size(54, 21)
        Me.txtAuto.TabIndex = 239
        Me.ToolTip1.SetToolTip(Me.txtAuto, "30 ~ 600")
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(150, 106)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(51, 20)
        Me.txtRPort.TabIndex = 233
        Me.ToolTip1.SetToolTip(Me.txtRPort, "1 ~ 65535")
        Me.txtRPort.Visible = False
        '
        'lblRPort
        '
        Me.lblRPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRPort.AutoSize = True
        Me.lblRPort.Location = New System.Drawing.Point(106, 109)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(43, 14)
        Me.lblRPort.TabIndex = 234
        Me.lblRPort.Text = "Remote"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRPort.Visible = False
        '
        'lnkToIP
        '
        Me.lnkToIP.AutoSize = True
        Me.lnkToIP.Location = New System.Drawing.Point(310, 18)
        Me.lnkToIP.Name = "lnkToIP"
        Me.lnkToIP.Size = New System.Drawing.Size(91, 14)
        Me.lnkToIP.TabIndex = 232
        Me.lnkToIP.TabStop = True
        Me.lnkToIP.Text = "http://192.168.1.1"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(100, 44)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(189, 20)
        Me.txtPassword.TabIndex = 229
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(100, 15)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(189, 20)
        Me.txtSSID.TabIndex = 228
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(19, 47)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(80, 15)
        Me.lblPassword.TabIndex = 231
        Me.lblPassword.Text = "Verified Codes"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(19, 18)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(80, 15)
        Me.lblSSID.TabIndex = 230
        Me.lblSSID.Text = "Description"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(259, 132)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(166, 65)
        Me.grpPort.TabIndex = 24
        Me.grpPort.TabStop = False
        Me.grpPort.Text = " Port "
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(80, 25)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(51, 20)
        Me.txtLPort.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtLPort, "1 ~ 65535")
        '
        'lblLPort
        '
        Me.lblLPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLPort.Location = New System.Drawing.Point(10, 28)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(70, 15)
        Me.lblLPort.TabIndex = 107
        Me.lblLPort.Text = "Local"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateEthernet
        '
        Me.cmdUpdateEthernet.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateEthernet.Location = New System.Drawing.Point(352, 212)
        Me.cmdUpdateEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateEthernet.Name = "cmdUpdateEthernet"
        Me.cmdUpdateEthernet.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateEthernet.TabIndex = 28
        Me.cmdUpdateEthernet.Text = "Update"
        Me.cmdUpdateEthernet.UseVisualStyleBackColor = True
        '
        'cmdRestoreEthernet
        '
        Me.cmdRestoreEthernet.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreEthernet.Location = New System.Drawing.Point(277, 212)
        Me.cmdRestoreEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreEthernet.Name = "cmdRestoreEthernet"
        Me.cmdRestoreEthernet.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreEthernet.TabIndex = 27
        Me.cmdRestoreEthernet.Text = "Restore"
        Me.cmdRestoreEthernet.UseVisualStyleBackColor = True
        '
        'cboProtocolEthernet
        '
        Me.cboProtocolEthernet.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboProtocolEthernet.FormattingEnabled = True
        Me.cboProtocolEthernet.Items.AddRange(New Object() {"Modbus TCP/IP"})
        Me.cboProtocolEthernet.Location = New System.Drawing.Point(70, 73)
        Me.cboProtocolEthernet.Name = "cboProtocolEthernet"
        Me.cboProtocolEthernet.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolEthernet.TabIndex = 7
        '
        'Label82
        '
        Me.Label82.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label82.Location = New System.Drawing.Point(11, 77)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(58, 15)
        Me.Label82.TabIndex = 227
        Me.Label82.Text = "Protocol"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(362, 44)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 2
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(304, 47)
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
        Me.optUseIP.Location = New System.Drawing.Point(38, 129)
        Me.optUseIP.Name = "optUseIP"
        Me.optUseIP.Size = New System.Drawing.Size(77, 18)
        Me.optUseIP.TabIndex = 10
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'optDHCP
        '
        Me.optDHCP.AutoSize = True
        Me.optDHCP.Checked = True
        Me.optDHCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optDHCP.Location = New System.Drawing.Point(38, 107)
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
        Me.grpIP.Controls.Add(Me.MaskOneLabel)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.lblP3)
        Me.grpIP.Controls.Add(Me.lblMask)
        Me.grpIP.Controls.Add(Me.lblIP)
        Me.grpIP.Controls.Add(Me.txtIP)
        Me.grpIP.Controls.Add(Me.TextBox6)
        Me.grpIP.Location = New System.Drawing.Point(27, 132)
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
        'MaskOneLabel
        '
        Me.MaskOneLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MaskOneLabel.AutoSize = True
        Me.MaskOneLabel.BackColor = System.Drawing.Color.White
        Me.MaskOneLabel.Location = New System.Drawing.Point(94, 46)
        Me.MaskOneLabel.Name = "lblM1"
        Me.MaskOneLabel.Size = New System.Drawing.Size(10, 14)
        Me.MaskOneLabel.TabIndex = 251
        Me.MaskOneLabel.Text = "."
        Me.MaskOneLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtMAC.Location = New System.Drawing.Point(313, 74)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 8
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(233, 77)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(79, 15)
        Me.lblMAC.TabIndex = 220
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabAlias
        '
        Me.TabAlias.BackColor = System.Drawing.SystemColors.Control
        Me.TabAlias.Controls.Add(Me.cmdClearAlias)
        Me.TabAlias.Controls.Add(Me.cmdDefaultAlias)
        Me.TabAlias.Controls.Add(Me.cmdRestoreAlias)
        Me.TabAlias.Controls.Add(Me.cmdUpdateAlias)
        Me.TabAlias.Controls.Add(Me.grpDIAlias)
        Me.TabAlias.Controls.Add(Me.grpDOAlias)
        Me.TabAlias.Location = New System.Drawing.Point(4, 23)
        Me.TabAlias.Name = "TabAlias"
        Me.TabAlias.Size = New System.Drawing.Size(452, 255)
        Me.TabAlias.TabIndex = 6
        Me.TabAlias.Text = "Alias Name"
        '
        'cmdClearAlias
        '
        Me.cmdClearAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdClearAlias.Location = New System.Drawing.Point(99, 205)
        Me.cmdClearAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdClearAlias.Name = "cmdClearAlias"
        Me.cmdClearAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdClearAlias.TabIndex = 166
        Me.cmdClearAlias.Text = "Clear"
        Me.cmdClearAlias.UseVisualStyleBackColor = True
        '
        'cmdDefaultAlias
        '
        Me.cmdDefaultAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdDefaultAlias.Location = New System.Drawing.Point(164, 205)
        Me.cmdDefaultAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdDefaultAlias.Name = "cmdDefaultAlias"
        Me.cmdDefaultAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdDefaultAlias.TabIndex = 165
        Me.cmdDefaultAlias.Text = "Default"
        Me.cmdDefaultAlias.UseVisualStyleBackColor = True
        '
        'cmdRestoreAlias
        '
        Me.cmdRestoreAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreAlias.Location = New System.Drawing.Point(229, 205)
        Me.cmdRestoreAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdRestoreAlias.Name = "cmdRestoreAlias"
        Me.cmdRestoreAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreAlias.TabIndex = 164
        Me.cmdRestoreAlias.Text = "Restore"
        Me.cmdRestoreAlias.UseVisualStyleBackColor = True
        '
        'cmdUpdateAlias
        '
        Me.cmdUpdateAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateAlias.Location = New System.Drawing.Point(294, 205)
        Me.cmdUpdateAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdUpdateAlias.Name = "cmdUpdateAlias"
        Me.cmdUpdateAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateAlias.TabIndex = 163
        Me.cmdUpdateAlias.Text = "Update"
        Me.cmdUpdateAlias.UseVisualStyleBackColor = True
        '
        'grpDIAlias
        '
        Me.grpDIAlias.Controls.Add(Me.txtDI7)
        Me.grpDIAlias.Controls.Add(Me.Label4)
        Me.grpDIAlias.Controls.Add(Me.txtDI6)
        Me.grpDIAlias.Controls.Add(Me.Label5)
        Me.grpDIAlias.Controls.Add(Me.txtDI5)
        Me.grpDIAlias.Controls.Add(Me.Label2)
        Me.grpDIAlias.Controls.Add(Me.txtDI4)
        Me.grpDIAlias.Controls.Add(Me.Label7)
        Me.grpDIAlias.Controls.Add(Me.txtDI3)
        Me.grpDIAlias.Controls.Add(Me.Label3)
        Me.grpDIAlias.Controls.Add(Me.txtDI2)
        Me.grpDIAlias.Controls.Add(Me.Label8)
        Me.grpDIAlias.Controls.Add(Me.txtDI1)
        Me.grpDIAlias.Controls.Add(Me.Label9)
        Me.grpDIAlias.Controls.Add(Me.txtDI0)
        Me.grpDIAlias.Controls.Add(Me.Label10)
        Me.grpDIAlias.Location = New System.Drawing.Point(20, 87)
        Me.grpDIAlias.Name = "grpDIAlias"
        Me.grpDIAlias.Size = New System.Drawing.Size(413, 95)
        Me.grpDIAlias.TabIndex = 162
        Me.grpDIAlias.TabStop = False
        Me.grpDIAlias.Text = " Digital Input "
        '
        'txtDI7
        '
        Me.txtDI7.Location = New System.Drawing.Point(338, 58)
        Me.txtDI7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI7.MaxLength = 8
        Me.txtDI7.Name = "txtDI7"
        Me.txtDI7.Size = New System.Drawing.Size(62, 20)
        Me.txtDI7.TabIndex = 124
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(310, 61)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 15)
        Me.Label4.TabIndex = 132
        Me.Label4.Text = "DI 7"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI6
        '
        Me.txtDI6.Location = New System.Drawing.Point(238, 58)
        Me.txtDI6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI6.MaxLength = 8
        Me.txtDI6.Name = "txtDI6"
        Me.txtDI6.Size = New System.Drawing.Size(62, 20)
        Me.txtDI6.TabIndex = 123
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(210, 61)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "DI 6"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI5
        '
        Me.txtDI5.Location = New System.Drawing.Point(138, 58)
        Me.txtDI5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI5.MaxLength = 8
        Me.txtDI5.Name = "txtDI5"
        Me.txtDI5.Size = New System.Drawing.Size(62, 20)
        Me.txtDI5.TabIndex = 122
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(110, 61)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 15)
        Me.Label2.TabIndex = 130
        Me.Label2.Text = "DI 5"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI4
        '
        Me.txtDI4.Location = New System.Drawing.Point(38, 58)
        Me.txtDI4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI4.MaxLength = 8
        Me.txtDI4.Name = "txtDI4"
        Me.txtDI4.Size = New System.Drawing.Size(62, 20)
        Me.txtDI4.TabIndex = 121
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 61)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 15)
        Me.Label7.TabIndex = 129
        Me.Label7.Text = "DI 4"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI3
        '
        Me.txtDI3.Location = New System.Drawing.Point(338, 25)
        Me.txtDI3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI3.MaxLength = 8
        Me.txtDI3.Name = "txtDI3"
        Me.txtDI3.Size = New System.Drawing.Size(62, 20)
        Me.txtDI3.TabIndex = 120
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(310, 28)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 15)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "DI 3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI2
        '
        Me.txtDI2.Location = New System.Drawing.Point(238, 25)
        Me.txtDI2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI2.MaxLength = 8
        Me.txtDI2.Name = "txtDI2"
        Me.txtDI2.Size = New System.Drawing.Size(62, 20)
        Me.txtDI2.TabIndex = 119
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(210, 28)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 15)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "DI 2"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI1
        '
        Me.txtDI1.Location = New System.Drawing.Point(138, 25)
        Me.txtDI1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI1.MaxLength = 8
        Me.txtDI1.Name = "txtDI1"
        Me.txtDI1.Size = New System.Drawing.Size(62, 20)
        Me.txtDI1.TabIndex = 118
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(110, 28)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 15)
        Me.Label9.TabIndex = 126
        Me.Label9.Text = "DI 1"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI0
        '
        Me.txtDI0.Location = New System.Drawing.Point(38, 25)
        Me.txtDI0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI0.MaxLength = 8
        Me.txtDI0.Name = "txtDI0"
        Me.txtDI0.Size = New System.Drawing.Size(62, 20)
        Me.txtDI0.TabIndex = 117
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 28)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 15)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "DI 0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDOAlias
        '
        Me.grpDOAlias.Controls.Add(Me.txtDQ3)
        Me.grpDOAlias.Controls.Add(Me.Label1)
        Me.grpDOAlias.Controls.Add(Me.txtDQ2)
        Me.grpDOAlias.Controls.Add(Me.Label29)
        Me.grpDOAlias.Controls.Add(Me.txtDQ1)
        Me.grpDOAlias.Controls.Add(Me.Label30)
        Me.grpDOAlias.Controls.Add(Me.txtDQ0)
        Me.grpDOAlias.Controls.Add(Me.Label31)
        Me.grpDOAlias.Location = New System.Drawing.Point(20, 17)
        Me.grpDOAlias.Name = "grpDOAlias"
        Me.grpDOAlias.Size = New System.Drawing.Size(413, 62)
        Me.grpDOAlias.TabIndex = 161
        Me.grpDOAlias.TabStop = False
        Me.grpDOAlias.Text = " Digital Output "
        '
        'txtDQ3
        '
        Me.txtDQ3.Location = New System.Drawing.Point(338, 25)
        Me.txtDQ3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDQ3.MaxLength = 8
        Me.txtDQ3.Name = "txtDQ3"
        Me.txtDQ3.Size = New System.Drawing.Size(62, 20)
        Me.txtDQ3.TabIndex = 164
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(310, 28)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 15)
        Me.Label1.TabIndex = 168
        Me.Label1.Text = "DO 3"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDQ2
        '
        Me.txtDQ2.Location = New System.Drawing.Point(238, 25)
        Me.txtDQ2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDQ2.MaxLength = 8
        Me.txtDQ2.Name = "txtDQ2"
        Me.txtDQ2.Size = New System.Drawing.Size(62, 20)
        Me.txtDQ2.TabIndex = 163
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(210, 28)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(29, 15)
        Me.Label29.TabIndex = 167
        Me.Label29.Text = "DO 2"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDQ1
        '
        Me.txtDQ1.Location = New System.Drawing.Point(138, 25)
        Me.txtDQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDQ1.MaxLength = 8
        Me.txtDQ1.Name = "txtDQ1"
        Me.txtDQ1.Size = New System.Drawing.Size(62, 20)
        Me.txtDQ1.TabIndex = 162
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(110, 28)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 15)
        Me.Label30.TabIndex = 166
        Me.Label30.Text = "DO 1"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDQ0
        '
        Me.txtDQ0.Location = New System.Drawing.Point(38, 25)
        Me.txtDQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDQ0.MaxLength = 8
        Me.txtDQ0.Name = "txtDQ0"
        Me.txtDQ0.Size = New System.Drawing.Size(62, 20)
        Me.txtDQ0.TabIndex = 161
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(10, 28)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(29, 15)
        Me.Label31.TabIndex = 165
        Me.Label31.Text = "DO 0"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.txtStop1188)
        Me.grpARModules.Controls.Add(Me.Label103)
        Me.grpARModules.Controls.Add(Me.txtProtocol1188)
        Me.grpARModules.Controls.Add(Me.txtData1188)
        Me.grpARModules.Controls.Add(Me.txtParity1188)
        Me.grpARModules.Controls.Add(Me.txtDec1188)
        Me.grpARModules.Controls.Add(Me.txtBaudRate1188)
        Me.grpARModules.Controls.Add(Me.Label105)
        Me.grpARModules.Controls.Add(Me.Label106)
        Me.grpARModules.Controls.Add(Me.Label107)
        Me.grpARModules.Controls.Add(Me.Label108)
        Me.grpARModules.Controls.Add(Me.Label109)
        Me.grpARModules.Controls.Add(Me.txtHex1188)
        Me.grpARModules.Controls.Add(Me.Label110)
        Me.grpARModules.Controls.Add(Me.Label111)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
        Me.grpARModules.Controls.Add(Me.lblSN)
        Me.grpARModules.Controls.Add(Me.Label25)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(256, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1855 Modbus "
        '
        'txtStop1188
        '
        Me.txtStop1188.Enabled = False
        Me.txtStop1188.Location = New System.Drawing.Point(97, 152)
        Me.txtStop1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStop1188.Name = "txtStop1188"
        Me.txtStop1188.Size = New System.Drawing.Size(114, 21)
        Me.txtStop1188.TabIndex = 75
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.Location = New System.Drawing.Point(25, 154)
        Me.Label103.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(71, 15)
        Me.Label103.TabIndex = 84
        Me.Label103.Text = "Stop Bit :"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProtocol1188
        '
        Me.txtProtocol1188.Enabled = False
        Me.txtProtocol1188.Location = New System.Drawing.Point(97, 182)
        Me.txtProtocol1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProtocol1188.Name = "txtProtocol1188"
        Me.txtProtocol1188.Size = New System.Drawing.Size(114, 21)
        Me.txtProtocol1188.TabIndex = 76
        '
        'txtData1188
        '
        Me.txtData1188.Enabled = False
        Me.txtData1188.Location = New System.Drawing.Point(97, 122)
        Me.txtData1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtData1188.Name = "txtData1188"
        Me.txtData1188.Size = New System.Drawing.Size(114, 21)
        Me.txtData1188.TabIndex = 74
        '
        'txtParity1188
        '
        Me.txtParity1188.Enabled = False
        Me.txtParity1188.Location = New System.Drawing.Point(97, 92)
        Me.txtParity1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParity1188.Name = "txtParity1188"
        Me.txtParity1188.Size = New System.Drawing.Size(114, 21)
        Me.txtParity1188.TabIndex = 73
        '
        'txtDec1188
        '
        Me.txtDec1188.Enabled = False
        Me.txtDec1188.Location = New System.Drawing.Point(169, 32)
        Me.txtDec1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec1188.MaxLength = 3
        Me.txtDec1188.Name = "txtDec1188"
        Me.txtDec1188.Size = New System.Drawing.Size(41, 21)
        Me.txtDec1188.TabIndex = 71
        '
        'txtBaudRate1188
        '
        Me.txtBaudRate1188.Enabled = False
        Me.txtBaudRate1188.Location = New System.Drawing.Point(97, 62)
        Me.txtBaudRate1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaudRate1188.Name = "txtBaudRate1188"
        Me.txtBaudRate1188.Size = New System.Drawing.Size(114, 21)
        Me.txtBaudRate1188.TabIndex = 72
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.Location = New System.Drawing.Point(25, 185)
        Me.Label105.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(71, 15)
        Me.Label105.TabIndex = 83
        Me.Label105.Text = "Protocol :"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.Location = New System.Drawing.Point(25, 125)
        Me.Label106.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(71, 15)
        Me.Label106.TabIndex = 82
        Me.Label106.Text = "Data Bit :"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.Location = New System.Drawing.Point(25, 95)
        Me.Label107.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(71, 15)
        Me.Label107.TabIndex = 81
        Me.Label107.Text = "Parity :"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(141, 35)
        Me.Label108.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(29, 15)
        Me.Label108.TabIndex = 80
        Me.Label108.Text = "Dec"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.Location = New System.Drawing.Point(75, 35)
        Me.Label109.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(28, 15)
        Me.Label109.TabIndex = 79
        Me.Label109.Text = "Hex"
        '
        'txtHex1188
        '
        Me.txtHex1188.Enabled = False
        Me.txtHex1188.Location = New System.Drawing.Point(104, 32)
        Me.txtHex1188.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex1188.Name = "txtHex1188"
        Me.txtHex1188.Size = New System.Drawing.Size(34, 21)
        Me.txtHex1188.TabIndex = 70
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.Location = New System.Drawing.Point(25, 65)
        Me.Label110.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(71, 15)
        Me.Label110.TabIndex = 78
        Me.Label110.Text = "Baud Rate :"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(25, 35)
        Me.Label111.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(51, 15)
        Me.Label111.TabIndex = 77
        Me.Label111.Text = "Station :"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(41, 243)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 68
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(7, 243)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 69
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(25, 215)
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
        Me.txtVer.Location = New System.Drawing.Point(97, 212)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'EthernetSettingsForm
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
        Me.Name = "frm1855"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.DigitalInputPictureBoxSix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPictureBoxSeven, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPictureBoxFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPictureBoxFive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPictureBoxTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPictureBoxThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.grpPODO.ResumeLayout(False)
        Me.grpCFS.ResumeLayout(False)
        Me.grpCFS.PerformLayout()
        Me.TabEthernet.ResumeLayout(False)
        Me.TabEthernet.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.TabAlias.ResumeLayout(False)
        Me.grpDIAlias.ResumeLayout(False)
        Me.grpDIAlias.PerformLayout()
        Me.grpDOAlias.ResumeLayout(False)
        Me.grpDOAlias.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
