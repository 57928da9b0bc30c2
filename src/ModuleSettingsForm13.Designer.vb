Partial Class ModuleSettingsForm13
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm13))
        Me.picModule = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.grpDI = New System.Windows.Forms.GroupBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture14 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture15 = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture12 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture13 = New System.Windows.Forms.PictureBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture10 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture11 = New System.Windows.Forms.PictureBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture8 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture9 = New System.Windows.Forms.PictureBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture6 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture7 = New System.Windows.Forms.PictureBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture4 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture5 = New System.Windows.Forms.PictureBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture2 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture3 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdDI1 = New System.Windows.Forms.Label()
        Me.DigitalInputPicture0 = New System.Windows.Forms.PictureBox()
        Me.DigitalInputPicture1 = New System.Windows.Forms.PictureBox()
        Me.txtDI = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.SSTabModule = New System.Windows.Forms.TabControl()
        Me.TabEthernet = New System.Windows.Forms.TabPage()
        Me.lblAutoSec = New System.Windows.Forms.Label()
        Me.lblAuto = New System.Windows.Forms.Label()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.txtAuto = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtRPort = New System.Windows.Forms.TextBox()
        Me.lblRPort = New System.Windows.Forms.Label()
        Me.lnkToIP = New System.Windows.Forms.LinkLabel()
        Me.txtSSID = New System.Windows.Forms.TextBox()
        Me.lblSSID = New System.Windows.Forms.Label()
        Me.grpPort = New System.Windows.Forms.GroupBox()
        Me.txtLPort = New System.Windows.Forms.TextBox()
        Me.lblLPort = New System.Windows.Forms.Label()
        Me.cmdUpdateEthernet = New System.Windows.Forms.Button()
        Me.cmdRestoreEthernet = New System.Windows.Forms.Button()
        Me.cboProtocolEthernet = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.lblID = New System.Windows.Forms.Label()
        Me.optUseIP = New System.Windows.Forms.RadioButton()
        Me.optDHCP = New System.Windows.Forms.RadioButton()
        Me.grpIP = New System.Windows.Forms.GroupBox()
        Me.txtIP4 = New System.Windows.Forms.TextBox()
        Me.txtIP3 = New System.Windows.Forms.TextBox()
        Me.txtIP2 = New System.Windows.Forms.TextBox()
        Me.txtIP1 = New System.Windows.Forms.TextBox()
        Me.lblP2 = New System.Windows.Forms.Label()
        Me.lblP1 = New System.Windows.Forms.Label()
        Me.txtGway4 = New System.Windows.Forms.TextBox()
        Me.txtGway3 = New System.Windows.Forms.TextBox()
        Me.txtGway2 = New System.Windows.Forms.TextBox()
        Me.lblG3 = New System.Windows.Forms.Label()
        Me.lblG2 = New System.Windows.Forms.Label()
        Me.txtGway1 = New System.Windows.Forms.TextBox()
        Me.lblG1 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.txtMask4 = New System.Windows.Forms.TextBox()
        Me.txtMask3 = New System.Windows.Forms.TextBox()
        Me.txtMask2 = New System.Windows.Forms.TextBox()
        Me.lblM3 = New System.Windows.Forms.Label()
        Me.lblM2 = New System.Windows.Forms.Label()
        Me.txtMask1 = New System.Windows.Forms.TextBox()
        Me.lblM1 = New System.Windows.Forms.Label()
        Me.txtMask = New System.Windows.Forms.TextBox()
        Me.lblP3 = New System.Windows.Forms.Label()
        Me.lblMask = New System.Windows.Forms.Label()
        Me.IpLabel = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.txtMAC = New System.Windows.Forms.TextBox()
        Me.lblMAC = New System.Windows.Forms.Label()
        Me.TabAlias = New System.Windows.Forms.TabPage()
        Me.cmdClearAlias = New System.Windows.Forms.Button()
        Me.cmdDefaultAlias = New System.Windows.Forms.Button()
        Me.cmdRestoreAlias = New System.Windows.Forms.Button()
        Me.cmdUpdateAlias = New System.Windows.Forms.Button()
        Me.grpDIAlias = New System.Windows.Forms.GroupBox()
        Me.txtDI15 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDI14 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDI13 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDI12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDI11 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtDI10 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDI9 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDI8 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtDI7 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDI6 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDI5 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDI4 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDI3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDI2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDI1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDI0 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpARModules = New System.Windows.Forms.GroupBox()
        Me.txtStop1188 = New System.Windows.Forms.TextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.txtProtocol1188 = New System.Windows.Forms.TextBox()
        Me.txtData1188 = New System.Windows.Forms.TextBox()
        Me.txtParity1188 = New System.Windows.Forms.TextBox()
        Me.txtDec1188 = New System.Windows.Forms.TextBox()
        Me.txtBaudRate1188 = New System.Windows.Forms.TextBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.txtHex1188 = New System.Windows.Forms.TextBox()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.DigitalInputPicture14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabModule.SuspendLayout()
        Me.TabEthernet.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.TabAlias.SuspendLayout()
        Me.grpDIAlias.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 585)
        Me.picModule.TabIndex = 5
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
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.Label60)
        Me.grpDI.Controls.Add(Me.Label61)
        Me.grpDI.Controls.Add(Me.Label62)
        Me.grpDI.Controls.Add(Me.Label64)
        Me.grpDI.Controls.Add(Me.Label65)
        Me.grpDI.Controls.Add(Me.Label78)
        Me.grpDI.Controls.Add(Me.Label58)
        Me.grpDI.Controls.Add(Me.Label59)
        Me.grpDI.Controls.Add(Me.Label56)
        Me.grpDI.Controls.Add(Me.Label57)
        Me.grpDI.Controls.Add(Me.Label54)
        Me.grpDI.Controls.Add(Me.Label55)
        Me.grpDI.Controls.Add(Me.Label52)
        Me.grpDI.Controls.Add(Me.Label53)
        Me.grpDI.Controls.Add(Me.Label14)
        Me.grpDI.Controls.Add(Me.Label15)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture14)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture15)
        Me.grpDI.Controls.Add(Me.Label16)
        Me.grpDI.Controls.Add(Me.Label29)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture12)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture13)
        Me.grpDI.Controls.Add(Me.Label30)
        Me.grpDI.Controls.Add(Me.Label31)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture10)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture11)
        Me.grpDI.Controls.Add(Me.Label32)
        Me.grpDI.Controls.Add(Me.Label33)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture8)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture9)
        Me.grpDI.Controls.Add(Me.Label34)
        Me.grpDI.Controls.Add(Me.Label35)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture6)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture7)
        Me.grpDI.Controls.Add(Me.Label36)
        Me.grpDI.Controls.Add(Me.Label37)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture4)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture5)
        Me.grpDI.Controls.Add(Me.Label38)
        Me.grpDI.Controls.Add(Me.Label51)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture2)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture3)
        Me.grpDI.Controls.Add(Me.Label20)
        Me.grpDI.Controls.Add(Me.Label12)
        Me.grpDI.Controls.Add(Me.cmdDI1)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture0)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.Label27)
        Me.grpDI.Controls.Add(Me.Label17)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 298)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(508, 122)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label60.Location = New System.Drawing.Point(73, 104)
        Me.Label60.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(37, 13)
        Me.Label60.TabIndex = 187
        Me.Label60.Text = "00015"
        Me.ToolTip1.SetToolTip(Me.Label60, "Modbus address")
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label61.Location = New System.Drawing.Point(33, 104)
        Me.Label61.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(37, 13)
        Me.Label61.TabIndex = 186
        Me.Label61.Text = "00016"
        Me.ToolTip1.SetToolTip(Me.Label61, "Modbus address")
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label62.Location = New System.Drawing.Point(151, 104)
        Me.Label62.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(37, 13)
        Me.Label62.TabIndex = 185
        Me.Label62.Text = "00013"
        Me.ToolTip1.SetToolTip(Me.Label62, "Modbus address")
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label64.Location = New System.Drawing.Point(111, 104)
        Me.Label64.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(37, 13)
        Me.Label64.TabIndex = 184
        Me.Label64.Text = "00014"
        Me.ToolTip1.SetToolTip(Me.Label64, "Modbus address")
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label65.Location = New System.Drawing.Point(229, 104)
        Me.Label65.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(36, 13)
        Me.Label65.TabIndex = 183
        Me.Label65.Text = "00011"
        Me.ToolTip1.SetToolTip(Me.Label65, "Modbus address")
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label78.Location = New System.Drawing.Point(189, 104)
        Me.Label78.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(37, 13)
        Me.Label78.TabIndex = 182
        Me.Label78.Text = "00012"
        Me.ToolTip1.SetToolTip(Me.Label78, "Modbus address")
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
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label52.Location = New System.Drawing.Point(307, 104)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(37, 13)
        Me.Label52.TabIndex = 175
        Me.Label52.Text = "00009"
        Me.ToolTip1.SetToolTip(Me.Label52, "Modbus address")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label53.Location = New System.Drawing.Point(267, 104)
        Me.Label53.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(37, 13)
        Me.Label53.TabIndex = 174
        Me.Label53.Text = "00010"
        Me.ToolTip1.SetToolTip(Me.Label53, "Modbus address")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label14.Location = New System.Drawing.Point(76, 87)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 12)
        Me.Label14.TabIndex = 173
        Me.Label14.Text = "DI 14"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label15.Location = New System.Drawing.Point(37, 87)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 12)
        Me.Label15.TabIndex = 172
        Me.Label15.Text = "DI 15"
        '
        'DigitalInputPicture14
        '
        Me.DigitalInputPicture14.Image = CType(resources.GetObject("picDI14.Image"), System.Drawing.Image)
        Me.DigitalInputPicture14.Location = New System.Drawing.Point(72, 67)
        Me.DigitalInputPicture14.Name = "picDI14"
        Me.DigitalInputPicture14.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture14.TabIndex = 171
        Me.DigitalInputPicture14.TabStop = False
        '
        'DigitalInputPicture15
        '
        Me.DigitalInputPicture15.Image = CType(resources.GetObject("picDI15.Image"), System.Drawing.Image)
        Me.DigitalInputPicture15.Location = New System.Drawing.Point(33, 67)
        Me.DigitalInputPicture15.Name = "picDI15"
        Me.DigitalInputPicture15.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture15.TabIndex = 170
        Me.DigitalInputPicture15.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label16.Location = New System.Drawing.Point(154, 87)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 12)
        Me.Label16.TabIndex = 169
        Me.Label16.Text = "DI 12"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label29.Location = New System.Drawing.Point(115, 87)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(28, 12)
        Me.Label29.TabIndex = 168
        Me.Label29.Text = "DI 13"
        '
        'DigitalInputPicture12
        '
        Me.DigitalInputPicture12.Image = CType(resources.GetObject("picDI12.Image"), System.Drawing.Image)
        Me.DigitalInputPicture12.Location = New System.Drawing.Point(150, 67)
        Me.DigitalInputPicture12.Name = "picDI12"
        Me.DigitalInputPicture12.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture12.TabIndex = 167
        Me.DigitalInputPicture12.TabStop = False
        '
        'DigitalInputPicture13
        '
        Me.DigitalInputPicture13.Image = CType(resources.GetObject("picDI13.Image"), System.Drawing.Image)
        Me.DigitalInputPicture13.Location = New System.Drawing.Point(111, 67)
        Me.DigitalInputPicture13.Name = "picDI13"
        Me.DigitalInputPicture13.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture13.TabIndex = 166
        Me.DigitalInputPicture13.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label30.Location = New System.Drawing.Point(232, 87)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(28, 12)
        Me.Label30.TabIndex = 165
        Me.Label30.Text = "DI 10"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label31.Location = New System.Drawing.Point(193, 87)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(27, 12)
        Me.Label31.TabIndex = 164
        Me.Label31.Text = "DI 11"
        '
        'DigitalInputPicture10
        '
        Me.DigitalInputPicture10.Image = CType(resources.GetObject("picDI10.Image"), System.Drawing.Image)
        Me.DigitalInputPicture10.Location = New System.Drawing.Point(228, 67)
        Me.DigitalInputPicture10.Name = "picDI10"
        Me.DigitalInputPicture10.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture10.TabIndex = 163
        Me.DigitalInputPicture10.TabStop = False
        '
        'DigitalInputPicture11
        '
        Me.DigitalInputPicture11.Image = CType(resources.GetObject("picDI11.Image"), System.Drawing.Image)
        Me.DigitalInputPicture11.Location = New System.Drawing.Point(189, 67)
        Me.DigitalInputPicture11.Name = "picDI11"
        Me.DigitalInputPicture11.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture11.TabIndex = 162
        Me.DigitalInputPicture11.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label32.Location = New System.Drawing.Point(312, 87)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(23, 12)
        Me.Label32.TabIndex = 161
        Me.Label32.Text = "DI 8"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label33.Location = New System.Drawing.Point(273, 87)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(23, 12)
        Me.Label33.TabIndex = 160
        Me.Label33.Text = "DI 9"
        '
        'DigitalInputPicture8
        '
        Me.DigitalInputPicture8.Image = CType(resources.GetObject("picDI8.Image"), System.Drawing.Image)
        Me.DigitalInputPicture8.Location = New System.Drawing.Point(306, 67)
        Me.DigitalInputPicture8.Name = "picDI8"
        Me.DigitalInputPicture8.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture8.TabIndex = 159
        Me.DigitalInputPicture8.TabStop = False
        '
        'DigitalInputPicture9
        '
        Me.DigitalInputPicture9.Image = CType(resources.GetObject("picDI9.Image"), System.Drawing.Image)
        Me.DigitalInputPicture9.Location = New System.Drawing.Point(267, 67)
        Me.DigitalInputPicture9.Name = "picDI9"
        Me.DigitalInputPicture9.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture9.TabIndex = 158
        Me.DigitalInputPicture9.TabStop = False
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
        'DigitalInputPicture6
        '
        Me.DigitalInputPicture6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.DigitalInputPicture6.Location = New System.Drawing.Point(72, 31)
        Me.DigitalInputPicture6.Name = "picDI6"
        Me.DigitalInputPicture6.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture6.TabIndex = 155
        Me.DigitalInputPicture6.TabStop = False
        '
        'DigitalInputPicture7
        '
        Me.DigitalInputPicture7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.DigitalInputPicture7.Location = New System.Drawing.Point(33, 31)
        Me.DigitalInputPicture7.Name = "picDI7"
        Me.DigitalInputPicture7.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture7.TabIndex = 154
        Me.DigitalInputPicture7.TabStop = False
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
        'DigitalInputPicture4
        '
        Me.DigitalInputPicture4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.DigitalInputPicture4.Location = New System.Drawing.Point(150, 31)
        Me.DigitalInputPicture4.Name = "picDI4"
        Me.DigitalInputPicture4.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture4.TabIndex = 151
        Me.DigitalInputPicture4.TabStop = False
        '
        'DigitalInputPicture5
        '
        Me.DigitalInputPicture5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.DigitalInputPicture5.Location = New System.Drawing.Point(111, 31)
        Me.DigitalInputPicture5.Name = "picDI5"
        Me.DigitalInputPicture5.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture5.TabIndex = 150
        Me.DigitalInputPicture5.TabStop = False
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
        'DigitalInputPicture2
        '
        Me.DigitalInputPicture2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.DigitalInputPicture2.Location = New System.Drawing.Point(228, 31)
        Me.DigitalInputPicture2.Name = "picDI2"
        Me.DigitalInputPicture2.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture2.TabIndex = 147
        Me.DigitalInputPicture2.TabStop = False
        '
        'DigitalInputPicture3
        '
        Me.DigitalInputPicture3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.DigitalInputPicture3.Location = New System.Drawing.Point(189, 31)
        Me.DigitalInputPicture3.Name = "picDI3"
        Me.DigitalInputPicture3.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture3.TabIndex = 146
        Me.DigitalInputPicture3.TabStop = False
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
        'DigitalInputPicture0
        '
        Me.DigitalInputPicture0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.DigitalInputPicture0.Location = New System.Drawing.Point(306, 31)
        Me.DigitalInputPicture0.Name = "picDI0"
        Me.DigitalInputPicture0.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture0.TabIndex = 51
        Me.DigitalInputPicture0.TabStop = False
        '
        'DigitalInputPicture1
        '
        Me.DigitalInputPicture1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.DigitalInputPicture1.Location = New System.Drawing.Point(267, 31)
        Me.DigitalInputPicture1.Name = "picDI1"
        Me.DigitalInputPicture1.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture1.TabIndex = 50
        Me.DigitalInputPicture1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(368, 57)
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
        Me.Label27.Location = New System.Drawing.Point(365, 39)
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
        'TabEthernet
        '
        Me.TabEthernet.BackColor = System.Drawing.SystemColors.Control
        Me.TabEthernet.Controls.Add(Me.lblAutoSec)
        Me.TabEthernet.Controls.Add(Me.lblAuto)
        Me.TabEthernet.Controls.Add(Me.chkAuto)
        Me.TabEthernet.Controls.Add(Me.txtAuto)
        Me.TabEthernet.Controls.Add(Me.txtPassword)
        Me.TabEthernet.Controls.Add(Me.lblPassword)
        Me.TabEthernet.Controls.Add(Me.txtRPort)
        Me.TabEthernet.Controls.Add(Me.lblRPort)
        Me.TabEthernet.Controls.Add(Me.lnkToIP)
        Me.TabEthernet.Controls.Add(Me.txtSSID)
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
        Me.lblAutoSec.Location = New System.Drawing.Point(411, 77)
        Me.lblAutoSec.Name = "lblAutoSec"
        Me.lblAutoSec.Size = New System.Drawing.Size(25, 14)
        Me.lblAutoSec.TabIndex = 267
        Me.lblAutoSec.Text = "sec"
        Me.lblAutoSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuto
        '
        Me.lblAuto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAuto.Location = New System.Drawing.Point(245, 77)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(90, 15)
        Me.lblAuto.TabIndex = 266
        Me.lblAuto.Text = "Auto Reconnect"
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(337, 78)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(15, 14)
        Me.chkAuto.TabIndex = 265
        Me.chkAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtAuto
        '
        Me.txtAuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuto.Location = New System.Drawing.Point(356, 74)
        Me.txtAuto.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAuto.MaxLength = 3
        Me.txtAuto.Name = "txtAuto"
        Me.txtAuto.Size = New System.Drawing.Size(54, 21)
        Me.txtAuto.TabIndex = 264
        Me.ToolTip1.SetToolTip(Me.txtAuto, "30 ~ 600")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(269, 107)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(30, 20)
        Me.txtPassword.TabIndex = 234
        Me.txtPassword.Visible = False
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(189, 110)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(80, 15)
        Me.lblPassword.TabIndex = 236
        Me.lblPassword.Text = "Verified Codes"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPassword.Visible = False
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(362, 107)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(51, 20)
        Me.txtRPort.TabIndex = 238
        Me.ToolTip1.SetToolTip(Me.txtRPort, "1 ~ 65535")
        Me.txtRPort.Visible = False
        '
        'lblRPort
        '
        Me.lblRPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRPort.Location = New System.Drawing.Point(292, 110)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(70, 15)
        Me.lblRPort.TabIndex = 239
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
        Me.lnkToIP.TabIndex = 237
        Me.lnkToIP.TabStop = True
        Me.lnkToIP.Text = "http://192.168.1.1"
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(100, 15)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(189, 20)
        Me.txtSSID.TabIndex = 233
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(20, 18)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(80, 15)
        Me.lblSSID.TabIndex = 235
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
        Me.cboProtocolEthernet.Items.AddRange(New Object() {"Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"})
        Me.cboProtocolEthernet.Location = New System.Drawing.Point(100, 43)
        Me.cboProtocolEthernet.Name = "cboProtocolEthernet"
        Me.cboProtocolEthernet.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolEthernet.TabIndex = 7
        '
        'Label82
        '
        Me.Label82.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label82.Location = New System.Drawing.Point(42, 47)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(58, 15)
        Me.Label82.TabIndex = 227
        Me.Label82.Text = "Protocol"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(356, 44)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 2
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(299, 47)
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
        Me.grpIP.Controls.Add(Me.lblM1)
        Me.grpIP.Controls.Add(Me.txtMask)
        Me.grpIP.Controls.Add(Me.lblP3)
        Me.grpIP.Controls.Add(Me.lblMask)
        Me.grpIP.Controls.Add(Me.IpLabel)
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
        Me.IpLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.IpLabel.Location = New System.Drawing.Point(12, 19)
        Me.IpLabel.Name = "lblIP"
        Me.IpLabel.Size = New System.Drawing.Size(54, 15)
        Me.IpLabel.TabIndex = 246
        Me.IpLabel.Text = "IP"
        Me.IpLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtMAC.Location = New System.Drawing.Point(100, 74)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 8
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(21, 77)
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
        Me.cmdClearAlias.TabIndex = 171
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
        Me.cmdDefaultAlias.TabIndex = 170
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
        Me.cmdRestoreAlias.TabIndex = 169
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
        Me.cmdUpdateAlias.TabIndex = 168
        Me.cmdUpdateAlias.Text = "Update"
        Me.cmdUpdateAlias.UseVisualStyleBackColor = True
        '
        'grpDIAlias
        '
        Me.grpDIAlias.Controls.Add(Me.txtDI15)
        Me.grpDIAlias.Controls.Add(Me.Label1)
        Me.grpDIAlias.Controls.Add(Me.txtDI14)
        Me.grpDIAlias.Controls.Add(Me.Label6)
        Me.grpDIAlias.Controls.Add(Me.txtDI13)
        Me.grpDIAlias.Controls.Add(Me.Label11)
        Me.grpDIAlias.Controls.Add(Me.txtDI12)
        Me.grpDIAlias.Controls.Add(Me.Label13)
        Me.grpDIAlias.Controls.Add(Me.txtDI11)
        Me.grpDIAlias.Controls.Add(Me.Label18)
        Me.grpDIAlias.Controls.Add(Me.txtDI10)
        Me.grpDIAlias.Controls.Add(Me.Label19)
        Me.grpDIAlias.Controls.Add(Me.txtDI9)
        Me.grpDIAlias.Controls.Add(Me.Label21)
        Me.grpDIAlias.Controls.Add(Me.txtDI8)
        Me.grpDIAlias.Controls.Add(Me.Label22)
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
        Me.grpDIAlias.Location = New System.Drawing.Point(20, 17)
        Me.grpDIAlias.Name = "grpDIAlias"
        Me.grpDIAlias.Size = New System.Drawing.Size(413, 166)
        Me.grpDIAlias.TabIndex = 167
        Me.grpDIAlias.TabStop = False
        Me.grpDIAlias.Text = " Digital Input "
        '
        'txtDI15
        '
        Me.txtDI15.Location = New System.Drawing.Point(338, 124)
        Me.txtDI15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI15.MaxLength = 8
        Me.txtDI15.Name = "txtDI15"
        Me.txtDI15.Size = New System.Drawing.Size(62, 20)
        Me.txtDI15.TabIndex = 132
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(310, 127)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 15)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "DI 15"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI14
        '
        Me.txtDI14.Location = New System.Drawing.Point(238, 124)
        Me.txtDI14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI14.MaxLength = 8
        Me.txtDI14.Name = "txtDI14"
        Me.txtDI14.Size = New System.Drawing.Size(62, 20)
        Me.txtDI14.TabIndex = 131
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(210, 127)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 15)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "DI 14"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI13
        '
        Me.txtDI13.Location = New System.Drawing.Point(138, 124)
        Me.txtDI13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI13.MaxLength = 8
        Me.txtDI13.Name = "txtDI13"
        Me.txtDI13.Size = New System.Drawing.Size(62, 20)
        Me.txtDI13.TabIndex = 130
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(110, 127)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 15)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "DI 13"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI12
        '
        Me.txtDI12.Location = New System.Drawing.Point(38, 124)
        Me.txtDI12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI12.MaxLength = 8
        Me.txtDI12.Name = "txtDI12"
        Me.txtDI12.Size = New System.Drawing.Size(62, 20)
        Me.txtDI12.TabIndex = 129
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 127)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 15)
        Me.Label13.TabIndex = 145
        Me.Label13.Text = "DI 12"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI11
        '
        Me.txtDI11.Location = New System.Drawing.Point(338, 91)
        Me.txtDI11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI11.MaxLength = 8
        Me.txtDI11.Name = "txtDI11"
        Me.txtDI11.Size = New System.Drawing.Size(62, 20)
        Me.txtDI11.TabIndex = 128
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(310, 94)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 15)
        Me.Label18.TabIndex = 144
        Me.Label18.Text = "DI 11"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI10
        '
        Me.txtDI10.Location = New System.Drawing.Point(238, 91)
        Me.txtDI10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI10.MaxLength = 8
        Me.txtDI10.Name = "txtDI10"
        Me.txtDI10.Size = New System.Drawing.Size(62, 20)
        Me.txtDI10.TabIndex = 127
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(210, 94)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 15)
        Me.Label19.TabIndex = 143
        Me.Label19.Text = "DI 10"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI9
        '
        Me.txtDI9.Location = New System.Drawing.Point(138, 91)
        Me.txtDI9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI9.MaxLength = 8
        Me.txtDI9.Name = "txtDI9"
        Me.txtDI9.Size = New System.Drawing.Size(62, 20)
        Me.txtDI9.TabIndex = 126
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(110, 94)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 15)
        Me.Label21.TabIndex = 142
        Me.Label21.Text = "DI 9"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI8
        '
        Me.txtDI8.Location = New System.Drawing.Point(38, 91)
        Me.txtDI8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI8.MaxLength = 8
        Me.txtDI8.Name = "txtDI8"
        Me.txtDI8.Size = New System.Drawing.Size(62, 20)
        Me.txtDI8.TabIndex = 125
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(10, 94)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 15)
        Me.Label22.TabIndex = 141
        Me.Label22.Text = "DI 8"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grpARModules.Text = " 1951 Modbus "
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
        'ModuleSettingsForm13
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Name = "frm1951"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.DigitalInputPicture14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabEthernet.ResumeLayout(False)
        Me.TabEthernet.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.TabAlias.ResumeLayout(False)
        Me.grpDIAlias.ResumeLayout(False)
        Me.grpDIAlias.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
