Partial Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigitalOutputForm6))
        Me.picModule = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.SSTabRFValue = New System.Windows.Forms.TabControl()
        Me.TabCounter = New System.Windows.Forms.TabPage()
        Me.lblRFSettings12 = New System.Windows.Forms.Label()
        Me.lblRFSettings11 = New System.Windows.Forms.Label()
        Me.btnRFMoreInfo1 = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.txtCounter12 = New System.Windows.Forms.TextBox()
        Me.txtCounter13 = New System.Windows.Forms.TextBox()
        Me.txtCounter14 = New System.Windows.Forms.TextBox()
        Me.txtCounter15 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.txtCounter8 = New System.Windows.Forms.TextBox()
        Me.txtCounter9 = New System.Windows.Forms.TextBox()
        Me.txtCounter10 = New System.Windows.Forms.TextBox()
        Me.txtCounter11 = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtCounter4 = New System.Windows.Forms.TextBox()
        Me.txtCounter5 = New System.Windows.Forms.TextBox()
        Me.txtCounter6 = New System.Windows.Forms.TextBox()
        Me.txtCounter7 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.txtCounter0 = New System.Windows.Forms.TextBox()
        Me.txtCounter1 = New System.Windows.Forms.TextBox()
        Me.txtCounter2 = New System.Windows.Forms.TextBox()
        Me.txtCounter3 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.cmdRFSettings1 = New System.Windows.Forms.Button()
        Me.TabTimer = New System.Windows.Forms.TabPage()
        Me.lblRFSettings22 = New System.Windows.Forms.Label()
        Me.lblRFSettings21 = New System.Windows.Forms.Label()
        Me.btnRFMoreInfo2 = New System.Windows.Forms.Button()
        Me.cmdRFSettings2 = New System.Windows.Forms.Button()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtTimer8 = New System.Windows.Forms.TextBox()
        Me.txtTimer9 = New System.Windows.Forms.TextBox()
        Me.txtTimer10 = New System.Windows.Forms.TextBox()
        Me.txtTimer11 = New System.Windows.Forms.TextBox()
        Me.txtTimer12 = New System.Windows.Forms.TextBox()
        Me.txtTimer13 = New System.Windows.Forms.TextBox()
        Me.txtTimer14 = New System.Windows.Forms.TextBox()
        Me.txtTimer15 = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.txtTimer0 = New System.Windows.Forms.TextBox()
        Me.txtTimer1 = New System.Windows.Forms.TextBox()
        Me.txtTimer2 = New System.Windows.Forms.TextBox()
        Me.txtTimer3 = New System.Windows.Forms.TextBox()
        Me.txtTimer4 = New System.Windows.Forms.TextBox()
        Me.txtTimer5 = New System.Windows.Forms.TextBox()
        Me.txtTimer6 = New System.Windows.Forms.TextBox()
        Me.txtTimer7 = New System.Windows.Forms.TextBox()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TabSC = New System.Windows.Forms.TabPage()
        Me.lblRFSettings32 = New System.Windows.Forms.Label()
        Me.lblRFSettings31 = New System.Windows.Forms.Label()
        Me.btnRFMoreInfo3 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.cmdRFStop = New System.Windows.Forms.Button()
        Me.cmdRFRun = New System.Windows.Forms.Button()
        Me.cmdRFSettings3 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmdRFRestore = New System.Windows.Forms.Button()
        Me.cmdRFUpdate = New System.Windows.Forms.Button()
        Me.optClearRFValue = New System.Windows.Forms.RadioButton()
        Me.optKeepRFValue = New System.Windows.Forms.RadioButton()
        Me.TabControlMode = New System.Windows.Forms.TabPage()
        Me.btnRFMoreInfo4 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdRFWrite = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmdRFControlModeRestore = New System.Windows.Forms.Button()
        Me.cmdRFControlModeUpdate = New System.Windows.Forms.Button()
        Me.optSpecial = New System.Windows.Forms.RadioButton()
        Me.optLogicalGate = New System.Windows.Forms.RadioButton()
        Me.TabControlButton = New System.Windows.Forms.TabPage()
        Me.lblRFSettings52 = New System.Windows.Forms.Label()
        Me.lblRFSettings51 = New System.Windows.Forms.Label()
        Me.btnRFMoreInfo5 = New System.Windows.Forms.Button()
        Me.cmdRFSettings5 = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.cmdRFButtonRestore = New System.Windows.Forms.Button()
        Me.cmdRFButtonUpdate = New System.Windows.Forms.Button()
        Me.optRunWithoutButton = New System.Windows.Forms.RadioButton()
        Me.optRunWithButton = New System.Windows.Forms.RadioButton()
        Me.grpDI = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.picDI6 = New System.Windows.Forms.PictureBox()
        Me.picDI7 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.picDI4 = New System.Windows.Forms.PictureBox()
        Me.picDI5 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picDI2 = New System.Windows.Forms.PictureBox()
        Me.picDI3 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.picDI0 = New System.Windows.Forms.PictureBox()
        Me.picDI1 = New System.Windows.Forms.PictureBox()
        Me.txtDI = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.grpDO = New System.Windows.Forms.GroupBox()
        Me.cmdDO7 = New System.Windows.Forms.Button()
        Me.cmdDO4 = New System.Windows.Forms.Button()
        Me.cmdDO5 = New System.Windows.Forms.Button()
        Me.cmdDO6 = New System.Windows.Forms.Button()
        Me.txtDO = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.cmdDO0 = New System.Windows.Forms.Button()
        Me.cmdDO1 = New System.Windows.Forms.Button()
        Me.cmdDO2 = New System.Windows.Forms.Button()
        Me.cmdDO3 = New System.Windows.Forms.Button()
        Me.SSTabModule = New System.Windows.Forms.TabControl()
        Me.TabMapping = New System.Windows.Forms.TabPage()
        Me.GridMapping = New System.Windows.Forms.DataGridView()
        Me.TabCFS = New System.Windows.Forms.TabPage()
        Me.cmdCommFailSafe7 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe4 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe5 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe6 = New System.Windows.Forms.Button()
        Me.cmdUpdateCFS = New System.Windows.Forms.Button()
        Me.cmdRestoreCFS = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe2 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe3 = New System.Windows.Forms.Button()
        Me.TabPODO = New System.Windows.Forms.TabPage()
        Me.cmdPowerOnDO7 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO4 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO5 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO6 = New System.Windows.Forms.Button()
        Me.cmdUpdatePODO = New System.Windows.Forms.Button()
        Me.cmdRestorePODO = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button()
        Me.TabIDCode = New System.Windows.Forms.TabPage()
        Me.cmdUpdateIDCode = New System.Windows.Forms.Button()
        Me.cmdRestoreIDCode = New System.Windows.Forms.Button()
        Me.txtIDCode3 = New System.Windows.Forms.TextBox()
        Me.lblIDCode = New System.Windows.Forms.Label()
        Me.txtIDCode1 = New System.Windows.Forms.TextBox()
        Me.grpARModules = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.txtDec = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtCSEnable = New System.Windows.Forms.TextBox()
        Me.txtCSFlag = New System.Windows.Forms.TextBox()
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.cboProtocol = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboStopBits = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cboBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabRFValue.SuspendLayout()
        Me.TabCounter.SuspendLayout()
        Me.TabTimer.SuspendLayout()
        Me.TabSC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControlMode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControlButton.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.picDI6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDO.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabMapping.SuspendLayout()
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCFS.SuspendLayout()
        Me.TabPODO.SuspendLayout()
        Me.TabIDCode.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.SSTabRFValue)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 585)
        Me.picModule.TabIndex = 2
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(745, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'SSTabRFValue
        '
        Me.SSTabRFValue.Controls.Add(Me.TabCounter)
        Me.SSTabRFValue.Controls.Add(Me.TabTimer)
        Me.SSTabRFValue.Controls.Add(Me.TabSC)
        Me.SSTabRFValue.Controls.Add(Me.TabControlMode)
        Me.SSTabRFValue.Controls.Add(Me.TabControlButton)
        Me.SSTabRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabRFValue.Location = New System.Drawing.Point(12, 450)
        Me.SSTabRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabRFValue.Name = "SSTabRFValue"
        Me.SSTabRFValue.SelectedIndex = 0
        Me.SSTabRFValue.Size = New System.Drawing.Size(512, 126)
        Me.SSTabRFValue.TabIndex = 31
        '
        'TabCounter
        '
        Me.TabCounter.BackColor = System.Drawing.SystemColors.Control
        Me.TabCounter.Controls.Add(Me.lblRFSettings12)
        Me.TabCounter.Controls.Add(Me.lblRFSettings11)
        Me.TabCounter.Controls.Add(Me.btnRFMoreInfo1)
        Me.TabCounter.Controls.Add(Me.Label73)
        Me.TabCounter.Controls.Add(Me.Label74)
        Me.TabCounter.Controls.Add(Me.Label75)
        Me.TabCounter.Controls.Add(Me.Label77)
        Me.TabCounter.Controls.Add(Me.txtCounter12)
        Me.TabCounter.Controls.Add(Me.txtCounter13)
        Me.TabCounter.Controls.Add(Me.txtCounter14)
        Me.TabCounter.Controls.Add(Me.txtCounter15)
        Me.TabCounter.Controls.Add(Me.Label76)
        Me.TabCounter.Controls.Add(Me.Label78)
        Me.TabCounter.Controls.Add(Me.Label79)
        Me.TabCounter.Controls.Add(Me.txtCounter8)
        Me.TabCounter.Controls.Add(Me.txtCounter9)
        Me.TabCounter.Controls.Add(Me.txtCounter10)
        Me.TabCounter.Controls.Add(Me.txtCounter11)
        Me.TabCounter.Controls.Add(Me.Label80)
        Me.TabCounter.Controls.Add(Me.Label68)
        Me.TabCounter.Controls.Add(Me.Label69)
        Me.TabCounter.Controls.Add(Me.Label70)
        Me.TabCounter.Controls.Add(Me.Label66)
        Me.TabCounter.Controls.Add(Me.txtCounter4)
        Me.TabCounter.Controls.Add(Me.txtCounter5)
        Me.TabCounter.Controls.Add(Me.txtCounter6)
        Me.TabCounter.Controls.Add(Me.txtCounter7)
        Me.TabCounter.Controls.Add(Me.Label71)
        Me.TabCounter.Controls.Add(Me.Label67)
        Me.TabCounter.Controls.Add(Me.Label65)
        Me.TabCounter.Controls.Add(Me.txtCounter0)
        Me.TabCounter.Controls.Add(Me.txtCounter1)
        Me.TabCounter.Controls.Add(Me.txtCounter2)
        Me.TabCounter.Controls.Add(Me.txtCounter3)
        Me.TabCounter.Controls.Add(Me.Label64)
        Me.TabCounter.Controls.Add(Me.cmdRFSettings1)
        Me.TabCounter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCounter.Location = New System.Drawing.Point(4, 24)
        Me.TabCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCounter.Name = "TabCounter"
        Me.TabCounter.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCounter.Size = New System.Drawing.Size(504, 98)
        Me.TabCounter.TabIndex = 0
        Me.TabCounter.Text = "Current Values of Counters"
        '
        'lblRFSettings12
        '
        Me.lblRFSettings12.AutoSize = True
        Me.lblRFSettings12.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings12.Location = New System.Drawing.Point(419, 26)
        Me.lblRFSettings12.Name = "lblRFSettings12"
        Me.lblRFSettings12.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings12.TabIndex = 152
        Me.lblRFSettings12.Text = "Diagram"
        '
        'lblRFSettings11
        '
        Me.lblRFSettings11.AutoSize = True
        Me.lblRFSettings11.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings11.Location = New System.Drawing.Point(419, 13)
        Me.lblRFSettings11.Name = "lblRFSettings11"
        Me.lblRFSettings11.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings11.TabIndex = 151
        Me.lblRFSettings11.Text = "Logic Gate"
        '
        'btnRFMoreInfo1
        '
        Me.btnRFMoreInfo1.Image = CType(resources.GetObject("btnRFMoreInfo1.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo1.Location = New System.Drawing.Point(462, 45)
        Me.btnRFMoreInfo1.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo1.Name = "btnRFMoreInfo1"
        Me.btnRFMoreInfo1.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo1.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo1, "More information")
        Me.btnRFMoreInfo1.UseVisualStyleBackColor = True
        Me.btnRFMoreInfo1.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(20, 53)
        Me.Label73.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(34, 14)
        Me.Label73.TabIndex = 144
        Me.Label73.Text = "C(15)"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(70, 53)
        Me.Label74.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(34, 14)
        Me.Label74.TabIndex = 143
        Me.Label74.Text = "C(14)"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(119, 53)
        Me.Label75.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(34, 14)
        Me.Label75.TabIndex = 142
        Me.Label75.Text = "C(13)"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(168, 53)
        Me.Label77.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(34, 14)
        Me.Label77.TabIndex = 141
        Me.Label77.Text = "C(12)"
        '
        'txtCounter12
        '
        Me.txtCounter12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter12.Location = New System.Drawing.Point(164, 68)
        Me.txtCounter12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter12.Name = "txtCounter12"
        Me.txtCounter12.ReadOnly = True
        Me.txtCounter12.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter12.TabIndex = 140
        '
        'txtCounter13
        '
        Me.txtCounter13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter13.Location = New System.Drawing.Point(115, 68)
        Me.txtCounter13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter13.Name = "txtCounter13"
        Me.txtCounter13.ReadOnly = True
        Me.txtCounter13.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter13.TabIndex = 139
        '
        'txtCounter14
        '
        Me.txtCounter14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter14.Location = New System.Drawing.Point(66, 68)
        Me.txtCounter14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter14.Name = "txtCounter14"
        Me.txtCounter14.ReadOnly = True
        Me.txtCounter14.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter14.TabIndex = 138
        '
        'txtCounter15
        '
        Me.txtCounter15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter15.Location = New System.Drawing.Point(17, 68)
        Me.txtCounter15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter15.Name = "txtCounter15"
        Me.txtCounter15.ReadOnly = True
        Me.txtCounter15.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter15.TabIndex = 137
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(217, 53)
        Me.Label76.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(33, 14)
        Me.Label76.TabIndex = 136
        Me.Label76.Text = "C(11)"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(266, 53)
        Me.Label78.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, 14)
        Me.Label78.TabIndex = 135
        Me.Label78.Text = "C(10)"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(319, 53)
        Me.Label79.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(28, 14)
        Me.Label79.TabIndex = 134
        Me.Label79.Text = "C(9)"
        '
        'txtCounter8
        '
        Me.txtCounter8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter8.Location = New System.Drawing.Point(360, 68)
        Me.txtCounter8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter8.Name = "txtCounter8"
        Me.txtCounter8.ReadOnly = True
        Me.txtCounter8.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter8.TabIndex = 133
        '
        'txtCounter9
        '
        Me.txtCounter9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter9.Location = New System.Drawing.Point(311, 68)
        Me.txtCounter9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter9.Name = "txtCounter9"
        Me.txtCounter9.ReadOnly = True
        Me.txtCounter9.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter9.TabIndex = 132
        '
        'txtCounter10
        '
        Me.txtCounter10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter10.Location = New System.Drawing.Point(262, 68)
        Me.txtCounter10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter10.Name = "txtCounter10"
        Me.txtCounter10.ReadOnly = True
        Me.txtCounter10.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter10.TabIndex = 131
        '
        'txtCounter11
        '
        Me.txtCounter11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter11.Location = New System.Drawing.Point(212, 68)
        Me.txtCounter11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter11.Name = "txtCounter11"
        Me.txtCounter11.ReadOnly = True
        Me.txtCounter11.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter11.TabIndex = 130
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(367, 53)
        Me.Label80.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(28, 14)
        Me.Label80.TabIndex = 129
        Me.Label80.Text = "C(8)"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(24, 10)
        Me.Label68.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(28, 14)
        Me.Label68.TabIndex = 128
        Me.Label68.Text = "C(7)"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(74, 10)
        Me.Label69.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(28, 14)
        Me.Label69.TabIndex = 127
        Me.Label69.Text = "C(6)"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(122, 10)
        Me.Label70.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(28, 14)
        Me.Label70.TabIndex = 126
        Me.Label70.Text = "C(5)"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(172, 10)
        Me.Label66.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(28, 14)
        Me.Label66.TabIndex = 125
        Me.Label66.Text = "C(4)"
        '
        'txtCounter4
        '
        Me.txtCounter4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter4.Location = New System.Drawing.Point(164, 26)
        Me.txtCounter4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter4.Name = "txtCounter4"
        Me.txtCounter4.ReadOnly = True
        Me.txtCounter4.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter4.TabIndex = 124
        '
        'txtCounter5
        '
        Me.txtCounter5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter5.Location = New System.Drawing.Point(115, 26)
        Me.txtCounter5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter5.Name = "txtCounter5"
        Me.txtCounter5.ReadOnly = True
        Me.txtCounter5.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter5.TabIndex = 123
        '
        'txtCounter6
        '
        Me.txtCounter6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter6.Location = New System.Drawing.Point(66, 26)
        Me.txtCounter6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter6.Name = "txtCounter6"
        Me.txtCounter6.ReadOnly = True
        Me.txtCounter6.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter6.TabIndex = 122
        '
        'txtCounter7
        '
        Me.txtCounter7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter7.Location = New System.Drawing.Point(17, 26)
        Me.txtCounter7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter7.Name = "txtCounter7"
        Me.txtCounter7.ReadOnly = True
        Me.txtCounter7.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter7.TabIndex = 121
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(221, 10)
        Me.Label71.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(28, 14)
        Me.Label71.TabIndex = 120
        Me.Label71.Text = "C(3)"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(269, 10)
        Me.Label67.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(28, 14)
        Me.Label67.TabIndex = 119
        Me.Label67.Text = "C(2)"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(318, 10)
        Me.Label65.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(28, 14)
        Me.Label65.TabIndex = 118
        Me.Label65.Text = "C(1)"
        '
        'txtCounter0
        '
        Me.txtCounter0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter0.Location = New System.Drawing.Point(360, 26)
        Me.txtCounter0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter0.Name = "txtCounter0"
        Me.txtCounter0.ReadOnly = True
        Me.txtCounter0.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter0.TabIndex = 117
        '
        'txtCounter1
        '
        Me.txtCounter1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter1.Location = New System.Drawing.Point(311, 26)
        Me.txtCounter1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter1.Name = "txtCounter1"
        Me.txtCounter1.ReadOnly = True
        Me.txtCounter1.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter1.TabIndex = 116
        '
        'txtCounter2
        '
        Me.txtCounter2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter2.Location = New System.Drawing.Point(262, 26)
        Me.txtCounter2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter2.Name = "txtCounter2"
        Me.txtCounter2.ReadOnly = True
        Me.txtCounter2.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter2.TabIndex = 115
        '
        'txtCounter3
        '
        Me.txtCounter3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter3.Location = New System.Drawing.Point(212, 26)
        Me.txtCounter3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter3.Name = "txtCounter3"
        Me.txtCounter3.ReadOnly = True
        Me.txtCounter3.Size = New System.Drawing.Size(42, 20)
        Me.txtCounter3.TabIndex = 114
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(367, 10)
        Me.Label64.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(28, 14)
        Me.Label64.TabIndex = 113
        Me.Label64.Text = "C(0)"
        '
        'cmdRFSettings1
        '
        Me.cmdRFSettings1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings1.Image = CType(resources.GetObject("cmdRFSettings1.Image"), System.Drawing.Image)
        Me.cmdRFSettings1.Location = New System.Drawing.Point(422, 45)
        Me.cmdRFSettings1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings1.Name = "cmdRFSettings1"
        Me.cmdRFSettings1.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings1.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings1, "Logic gate diagram")
        Me.cmdRFSettings1.UseVisualStyleBackColor = True
        '
        'TabTimer
        '
        Me.TabTimer.BackColor = System.Drawing.SystemColors.Control
        Me.TabTimer.Controls.Add(Me.lblRFSettings22)
        Me.TabTimer.Controls.Add(Me.lblRFSettings21)
        Me.TabTimer.Controls.Add(Me.btnRFMoreInfo2)
        Me.TabTimer.Controls.Add(Me.cmdRFSettings2)
        Me.TabTimer.Controls.Add(Me.Label82)
        Me.TabTimer.Controls.Add(Me.Label83)
        Me.TabTimer.Controls.Add(Me.Label84)
        Me.TabTimer.Controls.Add(Me.Label85)
        Me.TabTimer.Controls.Add(Me.Label86)
        Me.TabTimer.Controls.Add(Me.Label87)
        Me.TabTimer.Controls.Add(Me.Label88)
        Me.TabTimer.Controls.Add(Me.txtTimer8)
        Me.TabTimer.Controls.Add(Me.txtTimer9)
        Me.TabTimer.Controls.Add(Me.txtTimer10)
        Me.TabTimer.Controls.Add(Me.txtTimer11)
        Me.TabTimer.Controls.Add(Me.txtTimer12)
        Me.TabTimer.Controls.Add(Me.txtTimer13)
        Me.TabTimer.Controls.Add(Me.txtTimer14)
        Me.TabTimer.Controls.Add(Me.txtTimer15)
        Me.TabTimer.Controls.Add(Me.Label89)
        Me.TabTimer.Controls.Add(Me.Label90)
        Me.TabTimer.Controls.Add(Me.Label91)
        Me.TabTimer.Controls.Add(Me.Label92)
        Me.TabTimer.Controls.Add(Me.Label93)
        Me.TabTimer.Controls.Add(Me.Label94)
        Me.TabTimer.Controls.Add(Me.Label95)
        Me.TabTimer.Controls.Add(Me.Label96)
        Me.TabTimer.Controls.Add(Me.txtTimer0)
        Me.TabTimer.Controls.Add(Me.txtTimer1)
        Me.TabTimer.Controls.Add(Me.txtTimer2)
        Me.TabTimer.Controls.Add(Me.txtTimer3)
        Me.TabTimer.Controls.Add(Me.txtTimer4)
        Me.TabTimer.Controls.Add(Me.txtTimer5)
        Me.TabTimer.Controls.Add(Me.txtTimer6)
        Me.TabTimer.Controls.Add(Me.txtTimer7)
        Me.TabTimer.Controls.Add(Me.Label97)
        Me.TabTimer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTimer.Location = New System.Drawing.Point(4, 24)
        Me.TabTimer.Margin = New System.Windows.Forms.Padding(2)
        Me.TabTimer.Name = "TabTimer"
        Me.TabTimer.Padding = New System.Windows.Forms.Padding(2)
        Me.TabTimer.Size = New System.Drawing.Size(504, 98)
        Me.TabTimer.TabIndex = 1
        Me.TabTimer.Text = "Current Values of Timers"
        '
        'lblRFSettings22
        '
        Me.lblRFSettings22.AutoSize = True
        Me.lblRFSettings22.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings22.Location = New System.Drawing.Point(419, 26)
        Me.lblRFSettings22.Name = "lblRFSettings22"
        Me.lblRFSettings22.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings22.TabIndex = 154
        Me.lblRFSettings22.Text = "Diagram"
        '
        'lblRFSettings21
        '
        Me.lblRFSettings21.AutoSize = True
        Me.lblRFSettings21.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings21.Location = New System.Drawing.Point(419, 13)
        Me.lblRFSettings21.Name = "lblRFSettings21"
        Me.lblRFSettings21.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings21.TabIndex = 153
        Me.lblRFSettings21.Text = "Logic Gate"
        '
        'btnRFMoreInfo2
        '
        Me.btnRFMoreInfo2.Image = CType(resources.GetObject("btnRFMoreInfo2.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo2.Location = New System.Drawing.Point(462, 45)
        Me.btnRFMoreInfo2.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo2.Name = "btnRFMoreInfo2"
        Me.btnRFMoreInfo2.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo2.TabIndex = 150
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo2, "More information")
        Me.btnRFMoreInfo2.UseVisualStyleBackColor = True
        Me.btnRFMoreInfo2.Visible = False
        '
        'cmdRFSettings2
        '
        Me.cmdRFSettings2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings2.Image = CType(resources.GetObject("cmdRFSettings2.Image"), System.Drawing.Image)
        Me.cmdRFSettings2.Location = New System.Drawing.Point(422, 45)
        Me.cmdRFSettings2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings2.Name = "cmdRFSettings2"
        Me.cmdRFSettings2.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings2.TabIndex = 144
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings2, "Logic gate diagram")
        Me.cmdRFSettings2.UseVisualStyleBackColor = True
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(20, 53)
        Me.Label82.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(33, 14)
        Me.Label82.TabIndex = 143
        Me.Label82.Text = "T(15)"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.Location = New System.Drawing.Point(70, 53)
        Me.Label83.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(33, 14)
        Me.Label83.TabIndex = 142
        Me.Label83.Text = "T(14)"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(119, 53)
        Me.Label84.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(33, 14)
        Me.Label84.TabIndex = 141
        Me.Label84.Text = "T(13)"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(217, 53)
        Me.Label85.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(32, 14)
        Me.Label85.TabIndex = 140
        Me.Label85.Text = "T(11)"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.Location = New System.Drawing.Point(168, 53)
        Me.Label86.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(33, 14)
        Me.Label86.TabIndex = 139
        Me.Label86.Text = "T(12)"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.Location = New System.Drawing.Point(266, 53)
        Me.Label87.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(33, 14)
        Me.Label87.TabIndex = 138
        Me.Label87.Text = "T(10)"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.Location = New System.Drawing.Point(319, 53)
        Me.Label88.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(27, 14)
        Me.Label88.TabIndex = 137
        Me.Label88.Text = "T(9)"
        '
        'txtTimer8
        '
        Me.txtTimer8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer8.Location = New System.Drawing.Point(360, 68)
        Me.txtTimer8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer8.Name = "txtTimer8"
        Me.txtTimer8.ReadOnly = True
        Me.txtTimer8.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer8.TabIndex = 136
        '
        'txtTimer9
        '
        Me.txtTimer9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer9.Location = New System.Drawing.Point(311, 68)
        Me.txtTimer9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer9.Name = "txtTimer9"
        Me.txtTimer9.ReadOnly = True
        Me.txtTimer9.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer9.TabIndex = 135
        '
        'txtTimer10
        '
        Me.txtTimer10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer10.Location = New System.Drawing.Point(262, 68)
        Me.txtTimer10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer10.Name = "txtTimer10"
        Me.txtTimer10.ReadOnly = True
        Me.txtTimer10.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer10.TabIndex = 134
        '
        'txtTimer11
        '
        Me.txtTimer11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer11.Location = New System.Drawing.Point(212, 68)
        Me.txtTimer11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer11.Name = "txtTimer11"
        Me.txtTimer11.ReadOnly = True
        Me.txtTimer11.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer11.TabIndex = 133
        '
        'txtTimer12
        '
        Me.txtTimer12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer12.Location = New System.Drawing.Point(164, 68)
        Me.txtTimer12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer12.Name = "txtTimer12"
        Me.txtTimer12.ReadOnly = True
        Me.txtTimer12.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer12.TabIndex = 132
        '
        'txtTimer13
        '
        Me.txtTimer13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer13.Location = New System.Drawing.Point(115, 68)
        Me.txtTimer13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer13.Name = "txtTimer13"
        Me.txtTimer13.ReadOnly = True
        Me.txtTimer13.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer13.TabIndex = 131
        '
        'txtTimer14
        '
        Me.txtTimer14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer14.Location = New System.Drawing.Point(66, 68)
        Me.txtTimer14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer14.Name = "txtTimer14"
        Me.txtTimer14.ReadOnly = True
        Me.txtTimer14.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer14.TabIndex = 130
        '
        'txtTimer15
        '
        Me.txtTimer15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer15.Location = New System.Drawing.Point(17, 68)
        Me.txtTimer15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer15.Name = "txtTimer15"
        Me.txtTimer15.ReadOnly = True
        Me.txtTimer15.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer15.TabIndex = 129
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.Location = New System.Drawing.Point(367, 53)
        Me.Label89.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 14)
        Me.Label89.TabIndex = 128
        Me.Label89.Text = "T(8)"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(24, 10)
        Me.Label90.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(27, 14)
        Me.Label90.TabIndex = 127
        Me.Label90.Text = "T(7)"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.Location = New System.Drawing.Point(74, 10)
        Me.Label91.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(27, 14)
        Me.Label91.TabIndex = 126
        Me.Label91.Text = "T(6)"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.Location = New System.Drawing.Point(122, 10)
        Me.Label92.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(27, 14)
        Me.Label92.TabIndex = 125
        Me.Label92.Text = "T(5)"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.Location = New System.Drawing.Point(221, 10)
        Me.Label93.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(27, 14)
        Me.Label93.TabIndex = 124
        Me.Label93.Text = "T(3)"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.Location = New System.Drawing.Point(172, 10)
        Me.Label94.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(27, 14)
        Me.Label94.TabIndex = 123
        Me.Label94.Text = "T(4)"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.Location = New System.Drawing.Point(269, 10)
        Me.Label95.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(27, 14)
        Me.Label95.TabIndex = 122
        Me.Label95.Text = "T(2)"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.Location = New System.Drawing.Point(318, 10)
        Me.Label96.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(27, 14)
        Me.Label96.TabIndex = 121
        Me.Label96.Text = "T(1)"
        '
        'txtTimer0
        '
        Me.txtTimer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer0.Location = New System.Drawing.Point(360, 26)
        Me.txtTimer0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer0.Name = "txtTimer0"
        Me.txtTimer0.ReadOnly = True
        Me.txtTimer0.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer0.TabIndex = 120
        '
        'txtTimer1
        '
        Me.txtTimer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer1.Location = New System.Drawing.Point(311, 26)
        Me.txtTimer1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer1.Name = "txtTimer1"
        Me.txtTimer1.ReadOnly = True
        Me.txtTimer1.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer1.TabIndex = 119
        '
        'txtTimer2
        '
        Me.txtTimer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer2.Location = New System.Drawing.Point(262, 26)
        Me.txtTimer2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer2.Name = "txtTimer2"
        Me.txtTimer2.ReadOnly = True
        Me.txtTimer2.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer2.TabIndex = 118
        '
        'txtTimer3
        '
        Me.txtTimer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer3.Location = New System.Drawing.Point(212, 26)
        Me.txtTimer3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer3.Name = "txtTimer3"
        Me.txtTimer3.ReadOnly = True
        Me.txtTimer3.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer3.TabIndex = 117
        '
        'txtTimer4
        '
        Me.txtTimer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer4.Location = New System.Drawing.Point(164, 26)
        Me.txtTimer4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer4.Name = "txtTimer4"
        Me.txtTimer4.ReadOnly = True
        Me.txtTimer4.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer4.TabIndex = 116
        '
        'txtTimer5
        '
        Me.txtTimer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer5.Location = New System.Drawing.Point(115, 26)
        Me.txtTimer5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer5.Name = "txtTimer5"
        Me.txtTimer5.ReadOnly = True
        Me.txtTimer5.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer5.TabIndex = 115
        '
        'txtTimer6
        '
        Me.txtTimer6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer6.Location = New System.Drawing.Point(66, 26)
        Me.txtTimer6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer6.Name = "txtTimer6"
        Me.txtTimer6.ReadOnly = True
        Me.txtTimer6.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer6.TabIndex = 114
        '
        'txtTimer7
        '
        Me.txtTimer7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer7.Location = New System.Drawing.Point(17, 26)
        Me.txtTimer7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer7.Name = "txtTimer7"
        Me.txtTimer7.ReadOnly = True
        Me.txtTimer7.Size = New System.Drawing.Size(42, 20)
        Me.txtTimer7.TabIndex = 113
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.Location = New System.Drawing.Point(367, 10)
        Me.Label97.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(27, 14)
        Me.Label97.TabIndex = 112
        Me.Label97.Text = "T(0)"
        '
        'TabSC
        '
        Me.TabSC.BackColor = System.Drawing.SystemColors.Control
        Me.TabSC.Controls.Add(Me.lblRFSettings32)
        Me.TabSC.Controls.Add(Me.lblRFSettings31)
        Me.TabSC.Controls.Add(Me.btnRFMoreInfo3)
        Me.TabSC.Controls.Add(Me.GroupBox6)
        Me.TabSC.Controls.Add(Me.cmdRFSettings3)
        Me.TabSC.Controls.Add(Me.GroupBox5)
        Me.TabSC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSC.Location = New System.Drawing.Point(4, 24)
        Me.TabSC.Margin = New System.Windows.Forms.Padding(2)
        Me.TabSC.Name = "TabSC"
        Me.TabSC.Size = New System.Drawing.Size(504, 98)
        Me.TabSC.TabIndex = 2
        Me.TabSC.Text = "Switch Control"
        '
        'lblRFSettings32
        '
        Me.lblRFSettings32.AutoSize = True
        Me.lblRFSettings32.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings32.Location = New System.Drawing.Point(419, 26)
        Me.lblRFSettings32.Name = "lblRFSettings32"
        Me.lblRFSettings32.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings32.TabIndex = 154
        Me.lblRFSettings32.Text = "Diagram"
        '
        'lblRFSettings31
        '
        Me.lblRFSettings31.AutoSize = True
        Me.lblRFSettings31.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings31.Location = New System.Drawing.Point(419, 13)
        Me.lblRFSettings31.Name = "lblRFSettings31"
        Me.lblRFSettings31.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings31.TabIndex = 153
        Me.lblRFSettings31.Text = "Logic Gate"
        '
        'btnRFMoreInfo3
        '
        Me.btnRFMoreInfo3.Image = CType(resources.GetObject("btnRFMoreInfo3.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo3.Location = New System.Drawing.Point(462, 45)
        Me.btnRFMoreInfo3.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo3.Name = "btnRFMoreInfo3"
        Me.btnRFMoreInfo3.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo3.TabIndex = 149
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo3, "More information")
        Me.btnRFMoreInfo3.UseVisualStyleBackColor = True
        Me.btnRFMoreInfo3.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmdRFStop)
        Me.GroupBox6.Controls.Add(Me.cmdRFRun)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(278, 7)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox6.Size = New System.Drawing.Size(122, 80)
        Me.GroupBox6.TabIndex = 60
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " LGD Run / Stop "
        '
        'cmdRFStop
        '
        Me.cmdRFStop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFStop.Image = CType(resources.GetObject("cmdRFStop.Image"), System.Drawing.Image)
        Me.cmdRFStop.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFStop.Location = New System.Drawing.Point(64, 26)
        Me.cmdRFStop.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFStop.Name = "cmdRFStop"
        Me.cmdRFStop.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFStop.TabIndex = 36
        Me.cmdRFStop.Text = "Stop"
        Me.cmdRFStop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFStop.UseVisualStyleBackColor = True
        '
        'cmdRFRun
        '
        Me.cmdRFRun.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRun.Image = CType(resources.GetObject("cmdRFRun.Image"), System.Drawing.Image)
        Me.cmdRFRun.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRFRun.Location = New System.Drawing.Point(17, 26)
        Me.cmdRFRun.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFRun.Name = "cmdRFRun"
        Me.cmdRFRun.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFRun.TabIndex = 35
        Me.cmdRFRun.Text = "Run"
        Me.cmdRFRun.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdRFRun.UseVisualStyleBackColor = True
        '
        'cmdRFSettings3
        '
        Me.cmdRFSettings3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings3.Image = CType(resources.GetObject("cmdRFSettings3.Image"), System.Drawing.Image)
        Me.cmdRFSettings3.Location = New System.Drawing.Point(422, 45)
        Me.cmdRFSettings3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings3.Name = "cmdRFSettings3"
        Me.cmdRFSettings3.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings3.TabIndex = 146
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings3, "Logic gate diagram")
        Me.cmdRFSettings3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmdRFRestore)
        Me.GroupBox5.Controls.Add(Me.cmdRFUpdate)
        Me.GroupBox5.Controls.Add(Me.optClearRFValue)
        Me.GroupBox5.Controls.Add(Me.optKeepRFValue)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(251, 80)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " When the RF module stops "
        '
        'cmdRFRestore
        '
        Me.cmdRFRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFRestore.Location = New System.Drawing.Point(170, 16)
        Me.cmdRFRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFRestore.Name = "cmdRFRestore"
        Me.cmdRFRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFRestore.TabIndex = 59
        Me.cmdRFRestore.Text = "Restore"
        Me.cmdRFRestore.UseVisualStyleBackColor = True
        '
        'cmdRFUpdate
        '
        Me.cmdRFUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFUpdate.Location = New System.Drawing.Point(170, 44)
        Me.cmdRFUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFUpdate.Name = "cmdRFUpdate"
        Me.cmdRFUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFUpdate.TabIndex = 58
        Me.cmdRFUpdate.Text = "Update"
        Me.cmdRFUpdate.UseVisualStyleBackColor = True
        '
        'optClearRFValue
        '
        Me.optClearRFValue.AutoSize = True
        Me.optClearRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optClearRFValue.Location = New System.Drawing.Point(23, 47)
        Me.optClearRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.optClearRFValue.Name = "optClearRFValue"
        Me.optClearRFValue.Size = New System.Drawing.Size(131, 19)
        Me.optClearRFValue.TabIndex = 38
        Me.optClearRFValue.Text = "Clear output values"
        Me.optClearRFValue.UseVisualStyleBackColor = True
        '
        'optKeepRFValue
        '
        Me.optKeepRFValue.AutoSize = True
        Me.optKeepRFValue.Checked = True
        Me.optKeepRFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optKeepRFValue.Location = New System.Drawing.Point(23, 24)
        Me.optKeepRFValue.Margin = New System.Windows.Forms.Padding(2)
        Me.optKeepRFValue.Name = "optKeepRFValue"
        Me.optKeepRFValue.Size = New System.Drawing.Size(130, 19)
        Me.optKeepRFValue.TabIndex = 37
        Me.optKeepRFValue.TabStop = True
        Me.optKeepRFValue.Text = "Keep output values"
        Me.optKeepRFValue.UseVisualStyleBackColor = True
        '
        'TabControlMode
        '
        Me.TabControlMode.BackColor = System.Drawing.SystemColors.Control
        Me.TabControlMode.Controls.Add(Me.btnRFMoreInfo4)
        Me.TabControlMode.Controls.Add(Me.GroupBox1)
        Me.TabControlMode.Controls.Add(Me.GroupBox7)
        Me.TabControlMode.Location = New System.Drawing.Point(4, 24)
        Me.TabControlMode.Name = "TabControlMode"
        Me.TabControlMode.Size = New System.Drawing.Size(504, 98)
        Me.TabControlMode.TabIndex = 3
        Me.TabControlMode.Text = "System Control"
        '
        'btnRFMoreInfo4
        '
        Me.btnRFMoreInfo4.Image = CType(resources.GetObject("btnRFMoreInfo4.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo4.Location = New System.Drawing.Point(425, 32)
        Me.btnRFMoreInfo4.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo4.Name = "btnRFMoreInfo4"
        Me.btnRFMoreInfo4.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo4.TabIndex = 151
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo4, "More information")
        Me.btnRFMoreInfo4.UseVisualStyleBackColor = True
        Me.btnRFMoreInfo4.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdRFWrite)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(278, 7)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(97, 80)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Write to flash "
        '
        'cmdRFWrite
        '
        Me.cmdRFWrite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFWrite.Image = CType(resources.GetObject("cmdRFWrite.Image"), System.Drawing.Image)
        Me.cmdRFWrite.Location = New System.Drawing.Point(27, 26)
        Me.cmdRFWrite.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFWrite.Name = "cmdRFWrite"
        Me.cmdRFWrite.Size = New System.Drawing.Size(42, 38)
        Me.cmdRFWrite.TabIndex = 35
        Me.cmdRFWrite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.cmdRFWrite, "Write to flash")
        Me.cmdRFWrite.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cmdRFControlModeRestore)
        Me.GroupBox7.Controls.Add(Me.cmdRFControlModeUpdate)
        Me.GroupBox7.Controls.Add(Me.optSpecial)
        Me.GroupBox7.Controls.Add(Me.optLogicalGate)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(251, 80)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Control mode "
        '
        'cmdRFControlModeRestore
        '
        Me.cmdRFControlModeRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFControlModeRestore.Location = New System.Drawing.Point(170, 16)
        Me.cmdRFControlModeRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFControlModeRestore.Name = "cmdRFControlModeRestore"
        Me.cmdRFControlModeRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFControlModeRestore.TabIndex = 59
        Me.cmdRFControlModeRestore.Text = "Restore"
        Me.cmdRFControlModeRestore.UseVisualStyleBackColor = True
        '
        'cmdRFControlModeUpdate
        '
        Me.cmdRFControlModeUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFControlModeUpdate.Location = New System.Drawing.Point(170, 44)
        Me.cmdRFControlModeUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFControlModeUpdate.Name = "cmdRFControlModeUpdate"
        Me.cmdRFControlModeUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFControlModeUpdate.TabIndex = 58
        Me.cmdRFControlModeUpdate.Text = "Update"
        Me.cmdRFControlModeUpdate.UseVisualStyleBackColor = True
        '
        'optSpecial
        '
        Me.optSpecial.AutoSize = True
        Me.optSpecial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSpecial.Location = New System.Drawing.Point(23, 47)
        Me.optSpecial.Margin = New System.Windows.Forms.Padding(2)
        Me.optSpecial.Name = "optSpecial"
        Me.optSpecial.Size = New System.Drawing.Size(101, 19)
        Me.optSpecial.TabIndex = 38
        Me.optSpecial.Text = "Special mode"
        Me.optSpecial.UseVisualStyleBackColor = True
        '
        'optLogicalGate
        '
        Me.optLogicalGate.AutoSize = True
        Me.optLogicalGate.Checked = True
        Me.optLogicalGate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLogicalGate.Location = New System.Drawing.Point(23, 24)
        Me.optLogicalGate.Margin = New System.Windows.Forms.Padding(2)
        Me.optLogicalGate.Name = "optLogicalGate"
        Me.optLogicalGate.Size = New System.Drawing.Size(127, 19)
        Me.optLogicalGate.TabIndex = 37
        Me.optLogicalGate.TabStop = True
        Me.optLogicalGate.Text = "Logical gate mode"
        Me.optLogicalGate.UseVisualStyleBackColor = True
        '
        'TabControlButton
        '
        Me.TabControlButton.BackColor = System.Drawing.SystemColors.Control
        Me.TabControlButton.Controls.Add(Me.lblRFSettings52)
        Me.TabControlButton.Controls.Add(Me.lblRFSettings51)
        Me.TabControlButton.Controls.Add(Me.btnRFMoreInfo5)
        Me.TabControlButton.Controls.Add(Me.cmdRFSettings5)
        Me.TabControlButton.Controls.Add(Me.GroupBox8)
        Me.TabControlButton.Location = New System.Drawing.Point(4, 24)
        Me.TabControlButton.Name = "TabControlButton"
        Me.TabControlButton.Size = New System.Drawing.Size(504, 98)
        Me.TabControlButton.TabIndex = 4
        Me.TabControlButton.Text = "Button Control"
        '
        'lblRFSettings52
        '
        Me.lblRFSettings52.AutoSize = True
        Me.lblRFSettings52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSettings52.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings52.Location = New System.Drawing.Point(419, 26)
        Me.lblRFSettings52.Name = "lblRFSettings52"
        Me.lblRFSettings52.Size = New System.Drawing.Size(46, 14)
        Me.lblRFSettings52.TabIndex = 158
        Me.lblRFSettings52.Text = "Diagram"
        '
        'lblRFSettings51
        '
        Me.lblRFSettings51.AutoSize = True
        Me.lblRFSettings51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSettings51.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings51.Location = New System.Drawing.Point(419, 13)
        Me.lblRFSettings51.Name = "lblRFSettings51"
        Me.lblRFSettings51.Size = New System.Drawing.Size(59, 14)
        Me.lblRFSettings51.TabIndex = 157
        Me.lblRFSettings51.Text = "Logic Gate"
        '
        'btnRFMoreInfo5
        '
        Me.btnRFMoreInfo5.Image = CType(resources.GetObject("btnRFMoreInfo5.Image"), System.Drawing.Image)
        Me.btnRFMoreInfo5.Location = New System.Drawing.Point(462, 45)
        Me.btnRFMoreInfo5.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRFMoreInfo5.Name = "btnRFMoreInfo5"
        Me.btnRFMoreInfo5.Size = New System.Drawing.Size(31, 31)
        Me.btnRFMoreInfo5.TabIndex = 156
        Me.ToolTip1.SetToolTip(Me.btnRFMoreInfo5, "More information")
        Me.btnRFMoreInfo5.UseVisualStyleBackColor = True
        Me.btnRFMoreInfo5.Visible = False
        '
        'cmdRFSettings5
        '
        Me.cmdRFSettings5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings5.Image = CType(resources.GetObject("cmdRFSettings5.Image"), System.Drawing.Image)
        Me.cmdRFSettings5.Location = New System.Drawing.Point(422, 45)
        Me.cmdRFSettings5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings5.Name = "cmdRFSettings5"
        Me.cmdRFSettings5.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings5.TabIndex = 155
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings5, "Logic gate diagram")
        Me.cmdRFSettings5.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cmdRFButtonRestore)
        Me.GroupBox8.Controls.Add(Me.cmdRFButtonUpdate)
        Me.GroupBox8.Controls.Add(Me.optRunWithoutButton)
        Me.GroupBox8.Controls.Add(Me.optRunWithButton)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Size = New System.Drawing.Size(272, 80)
        Me.GroupBox8.TabIndex = 64
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Logic Gat Run mode "
        '
        'cmdRFButtonRestore
        '
        Me.cmdRFButtonRestore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFButtonRestore.Location = New System.Drawing.Point(190, 16)
        Me.cmdRFButtonRestore.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFButtonRestore.Name = "cmdRFButtonRestore"
        Me.cmdRFButtonRestore.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFButtonRestore.TabIndex = 59
        Me.cmdRFButtonRestore.Text = "Restore"
        Me.cmdRFButtonRestore.UseVisualStyleBackColor = True
        '
        'cmdRFButtonUpdate
        '
        Me.cmdRFButtonUpdate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFButtonUpdate.Location = New System.Drawing.Point(190, 44)
        Me.cmdRFButtonUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFButtonUpdate.Name = "cmdRFButtonUpdate"
        Me.cmdRFButtonUpdate.Size = New System.Drawing.Size(61, 26)
        Me.cmdRFButtonUpdate.TabIndex = 58
        Me.cmdRFButtonUpdate.Text = "Update"
        Me.cmdRFButtonUpdate.UseVisualStyleBackColor = True
        '
        'optRunWithoutButton
        '
        Me.optRunWithoutButton.AutoSize = True
        Me.optRunWithoutButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunWithoutButton.Location = New System.Drawing.Point(23, 47)
        Me.optRunWithoutButton.Margin = New System.Windows.Forms.Padding(2)
        Me.optRunWithoutButton.Name = "optRunWithoutButton"
        Me.optRunWithoutButton.Size = New System.Drawing.Size(156, 19)
        Me.optRunWithoutButton.TabIndex = 38
        Me.optRunWithoutButton.Text = "Start/stop without button"
        Me.optRunWithoutButton.UseVisualStyleBackColor = True
        '
        'optRunWithButton
        '
        Me.optRunWithButton.AutoSize = True
        Me.optRunWithButton.Checked = True
        Me.optRunWithButton.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRunWithButton.Location = New System.Drawing.Point(23, 24)
        Me.optRunWithButton.Margin = New System.Windows.Forms.Padding(2)
        Me.optRunWithButton.Name = "optRunWithButton"
        Me.optRunWithButton.Size = New System.Drawing.Size(139, 19)
        Me.optRunWithButton.TabIndex = 37
        Me.optRunWithButton.TabStop = True
        Me.optRunWithButton.Text = "Start/stop with button"
        Me.optRunWithButton.UseVisualStyleBackColor = True
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.Label10)
        Me.grpDI.Controls.Add(Me.Label11)
        Me.grpDI.Controls.Add(Me.picDI6)
        Me.grpDI.Controls.Add(Me.picDI7)
        Me.grpDI.Controls.Add(Me.Label13)
        Me.grpDI.Controls.Add(Me.Label14)
        Me.grpDI.Controls.Add(Me.picDI4)
        Me.grpDI.Controls.Add(Me.picDI5)
        Me.grpDI.Controls.Add(Me.Label8)
        Me.grpDI.Controls.Add(Me.Label9)
        Me.grpDI.Controls.Add(Me.picDI2)
        Me.grpDI.Controls.Add(Me.picDI3)
        Me.grpDI.Controls.Add(Me.Label12)
        Me.grpDI.Controls.Add(Me.Label7)
        Me.grpDI.Controls.Add(Me.picDI0)
        Me.grpDI.Controls.Add(Me.picDI1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.Label27)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 374)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(510, 65)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label10.Location = New System.Drawing.Point(79, 40)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 12)
        Me.Label10.TabIndex = 145
        Me.Label10.Text = "DI 6"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label11.Location = New System.Drawing.Point(40, 40)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 12)
        Me.Label11.TabIndex = 144
        Me.Label11.Text = "DI 7"
        '
        'picDI6
        '
        Me.picDI6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.picDI6.Location = New System.Drawing.Point(72, 20)
        Me.picDI6.Name = "picDI6"
        Me.picDI6.Size = New System.Drawing.Size(38, 35)
        Me.picDI6.TabIndex = 143
        Me.picDI6.TabStop = False
        '
        'picDI7
        '
        Me.picDI7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.picDI7.Location = New System.Drawing.Point(33, 20)
        Me.picDI7.Name = "picDI7"
        Me.picDI7.Size = New System.Drawing.Size(38, 35)
        Me.picDI7.TabIndex = 142
        Me.picDI7.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label13.Location = New System.Drawing.Point(157, 40)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 12)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "DI 4"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label14.Location = New System.Drawing.Point(118, 40)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 12)
        Me.Label14.TabIndex = 140
        Me.Label14.Text = "DI 5"
        '
        'picDI4
        '
        Me.picDI4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.picDI4.Location = New System.Drawing.Point(150, 20)
        Me.picDI4.Name = "picDI4"
        Me.picDI4.Size = New System.Drawing.Size(38, 35)
        Me.picDI4.TabIndex = 139
        Me.picDI4.TabStop = False
        '
        'picDI5
        '
        Me.picDI5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.picDI5.Location = New System.Drawing.Point(111, 20)
        Me.picDI5.Name = "picDI5"
        Me.picDI5.Size = New System.Drawing.Size(38, 35)
        Me.picDI5.TabIndex = 138
        Me.picDI5.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label8.Location = New System.Drawing.Point(235, 40)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 12)
        Me.Label8.TabIndex = 137
        Me.Label8.Text = "DI 2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label9.Location = New System.Drawing.Point(196, 40)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 12)
        Me.Label9.TabIndex = 136
        Me.Label9.Text = "DI 3"
        '
        'picDI2
        '
        Me.picDI2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.picDI2.Location = New System.Drawing.Point(228, 20)
        Me.picDI2.Name = "picDI2"
        Me.picDI2.Size = New System.Drawing.Size(38, 35)
        Me.picDI2.TabIndex = 135
        Me.picDI2.TabStop = False
        '
        'picDI3
        '
        Me.picDI3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.picDI3.Location = New System.Drawing.Point(189, 20)
        Me.picDI3.Name = "picDI3"
        Me.picDI3.Size = New System.Drawing.Size(38, 35)
        Me.picDI3.TabIndex = 134
        Me.picDI3.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label12.Location = New System.Drawing.Point(313, 40)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 12)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "DI 0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.Label7.Location = New System.Drawing.Point(274, 40)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 12)
        Me.Label7.TabIndex = 132
        Me.Label7.Text = "DI 1"
        '
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(306, 20)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 131
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(267, 20)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 130
        Me.picDI1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(371, 34)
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
        Me.Label27.Location = New System.Drawing.Point(368, 16)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(104, 15)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "Digital Input (Hex)"
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.cmdDO7)
        Me.grpDO.Controls.Add(Me.cmdDO4)
        Me.grpDO.Controls.Add(Me.cmdDO5)
        Me.grpDO.Controls.Add(Me.cmdDO6)
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.Label28)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 305)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(510, 65)
        Me.grpDO.TabIndex = 26
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'cmdDO7
        '
        Me.cmdDO7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO7.Image = CType(resources.GetObject("cmdDO7.Image"), System.Drawing.Image)
        Me.cmdDO7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO7.Location = New System.Drawing.Point(32, 19)
        Me.cmdDO7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO7.Name = "cmdDO7"
        Me.cmdDO7.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO7.TabIndex = 53
        Me.cmdDO7.Tag = "0"
        Me.cmdDO7.Text = "DO 7"
        Me.cmdDO7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO7.UseVisualStyleBackColor = True
        Me.cmdDO7.Visible = False
        '
        'cmdDO4
        '
        Me.cmdDO4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO4.Image = CType(resources.GetObject("cmdDO4.Image"), System.Drawing.Image)
        Me.cmdDO4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO4.Location = New System.Drawing.Point(149, 19)
        Me.cmdDO4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO4.Name = "cmdDO4"
        Me.cmdDO4.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO4.TabIndex = 52
        Me.cmdDO4.Tag = "0"
        Me.cmdDO4.Text = "DO 4"
        Me.cmdDO4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO4.UseVisualStyleBackColor = True
        '
        'cmdDO5
        '
        Me.cmdDO5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO5.Image = CType(resources.GetObject("cmdDO5.Image"), System.Drawing.Image)
        Me.cmdDO5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO5.Location = New System.Drawing.Point(110, 19)
        Me.cmdDO5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO5.Name = "cmdDO5"
        Me.cmdDO5.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO5.TabIndex = 51
        Me.cmdDO5.Tag = "0"
        Me.cmdDO5.Text = "DO 5"
        Me.cmdDO5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO5.UseVisualStyleBackColor = True
        '
        'cmdDO6
        '
        Me.cmdDO6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO6.Image = CType(resources.GetObject("cmdDO6.Image"), System.Drawing.Image)
        Me.cmdDO6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO6.Location = New System.Drawing.Point(71, 19)
        Me.cmdDO6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO6.Name = "cmdDO6"
        Me.cmdDO6.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO6.TabIndex = 50
        Me.cmdDO6.Tag = "0"
        Me.cmdDO6.Text = "DO 6"
        Me.cmdDO6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO6.UseVisualStyleBackColor = True
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(371, 34)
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
        Me.Label28.Location = New System.Drawing.Point(368, 16)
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
        Me.cmdDO0.Location = New System.Drawing.Point(305, 19)
        Me.cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO0.Name = "cmdDO0"
        Me.cmdDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO0.TabIndex = 39
        Me.cmdDO0.Tag = "0"
        Me.cmdDO0.Text = "DO 0"
        Me.cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO0.UseVisualStyleBackColor = True
        '
        'cmdDO1
        '
        Me.cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        Me.cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO1.Location = New System.Drawing.Point(266, 19)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Tag = "0"
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        '
        'cmdDO2
        '
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(227, 19)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 37
        Me.cmdDO2.Tag = "0"
        Me.cmdDO2.Text = "DO 2"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        '
        'cmdDO3
        '
        Me.cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        Me.cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO3.Location = New System.Drawing.Point(188, 19)
        Me.cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO3.Name = "cmdDO3"
        Me.cmdDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO3.TabIndex = 36
        Me.cmdDO3.Tag = "0"
        Me.cmdDO3.Text = "DO 3"
        Me.cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO3.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabMapping)
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPODO)
        Me.SSTabModule.Controls.Add(Me.TabIDCode)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 25
        '
        'TabMapping
        '
        Me.TabMapping.BackColor = System.Drawing.SystemColors.Control
        Me.TabMapping.Controls.Add(Me.GridMapping)
        Me.TabMapping.ForeColor = System.Drawing.Color.Black
        Me.TabMapping.Location = New System.Drawing.Point(4, 23)
        Me.TabMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.TabMapping.Name = "TabMapping"
        Me.TabMapping.Size = New System.Drawing.Size(262, 263)
        Me.TabMapping.TabIndex = 2
        Me.TabMapping.Text = "Modbus Mapping"
        '
        'GridMapping
        '
        Me.GridMapping.AllowUserToAddRows = False
        Me.GridMapping.AllowUserToDeleteRows = False
        Me.GridMapping.AllowUserToResizeColumns = False
        Me.GridMapping.AllowUserToResizeRows = False
        Me.GridMapping.BackgroundColor = System.Drawing.Color.White
        Me.GridMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMapping.GridColor = System.Drawing.Color.White
        Me.GridMapping.Location = New System.Drawing.Point(3, 4)
        Me.GridMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.GridMapping.MultiSelect = False
        Me.GridMapping.Name = "GridMapping"
        Me.GridMapping.ReadOnly = True
        Me.GridMapping.RowHeadersVisible = False
        Me.GridMapping.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridMapping.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridMapping.RowTemplate.Height = 20
        Me.GridMapping.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridMapping.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMapping.Size = New System.Drawing.Size(255, 255)
        Me.GridMapping.TabIndex = 0
        Me.GridMapping.TabStop = False
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe7)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe4)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe5)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe6)
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.Label19)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.Label18)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe2)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe3)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(262, 263)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        '
        'cmdCommFailSafe7
        '
        Me.cmdCommFailSafe7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe7.Image = CType(resources.GetObject("cmdCommFailSafe7.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe7.Location = New System.Drawing.Point(52, 70)
        Me.cmdCommFailSafe7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe7.Name = "cmdCommFailSafe7"
        Me.cmdCommFailSafe7.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe7.TabIndex = 58
        Me.cmdCommFailSafe7.Tag = "0"
        Me.cmdCommFailSafe7.Text = "DO 7"
        Me.cmdCommFailSafe7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe7.UseVisualStyleBackColor = True
        Me.cmdCommFailSafe7.Visible = False
        '
        'cmdCommFailSafe4
        '
        Me.cmdCommFailSafe4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe4.Image = CType(resources.GetObject("cmdCommFailSafe4.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe4.Location = New System.Drawing.Point(169, 70)
        Me.cmdCommFailSafe4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe4.Name = "cmdCommFailSafe4"
        Me.cmdCommFailSafe4.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe4.TabIndex = 55
        Me.cmdCommFailSafe4.Tag = "0"
        Me.cmdCommFailSafe4.Text = "DO 4"
        Me.cmdCommFailSafe4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe4.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe5
        '
        Me.cmdCommFailSafe5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe5.Image = CType(resources.GetObject("cmdCommFailSafe5.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe5.Location = New System.Drawing.Point(130, 70)
        Me.cmdCommFailSafe5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe5.Name = "cmdCommFailSafe5"
        Me.cmdCommFailSafe5.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe5.TabIndex = 56
        Me.cmdCommFailSafe5.Tag = "0"
        Me.cmdCommFailSafe5.Text = "DO 5"
        Me.cmdCommFailSafe5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe5.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe6
        '
        Me.cmdCommFailSafe6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe6.Image = CType(resources.GetObject("cmdCommFailSafe6.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe6.Location = New System.Drawing.Point(91, 70)
        Me.cmdCommFailSafe6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe6.Name = "cmdCommFailSafe6"
        Me.cmdCommFailSafe6.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe6.TabIndex = 57
        Me.cmdCommFailSafe6.Tag = "0"
        Me.cmdCommFailSafe6.Text = "DO 6"
        Me.cmdCommFailSafe6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe6.UseVisualStyleBackColor = True
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(149, 191)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 16
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(52, 191)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 15
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(196, 160)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 15)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "sec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(140, 157)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 7
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 6553.5")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(30, 160)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Timeout Setting :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(169, 34)
        Me.cmdCommFailSafe0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe0.Name = "cmdCommFailSafe0"
        Me.cmdCommFailSafe0.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe0.TabIndex = 0
        Me.cmdCommFailSafe0.Tag = "0"
        Me.cmdCommFailSafe0.Text = "DO 0"
        Me.cmdCommFailSafe0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe0.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe1
        '
        Me.cmdCommFailSafe1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe1.Image = CType(resources.GetObject("cmdCommFailSafe1.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(130, 34)
        Me.cmdCommFailSafe1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe1.Name = "cmdCommFailSafe1"
        Me.cmdCommFailSafe1.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe1.TabIndex = 1
        Me.cmdCommFailSafe1.Tag = "0"
        Me.cmdCommFailSafe1.Text = "DO 1"
        Me.cmdCommFailSafe1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe1.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe2
        '
        Me.cmdCommFailSafe2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe2.Image = CType(resources.GetObject("cmdCommFailSafe2.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe2.Location = New System.Drawing.Point(91, 34)
        Me.cmdCommFailSafe2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe2.Name = "cmdCommFailSafe2"
        Me.cmdCommFailSafe2.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe2.TabIndex = 2
        Me.cmdCommFailSafe2.Tag = "0"
        Me.cmdCommFailSafe2.Text = "DO 2"
        Me.cmdCommFailSafe2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe2.UseVisualStyleBackColor = True
        '
        'cmdCommFailSafe3
        '
        Me.cmdCommFailSafe3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe3.Image = CType(resources.GetObject("cmdCommFailSafe3.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe3.Location = New System.Drawing.Point(52, 34)
        Me.cmdCommFailSafe3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe3.Name = "cmdCommFailSafe3"
        Me.cmdCommFailSafe3.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe3.TabIndex = 3
        Me.cmdCommFailSafe3.Tag = "0"
        Me.cmdCommFailSafe3.Text = "DO 3"
        Me.cmdCommFailSafe3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe3.UseVisualStyleBackColor = True
        '
        'TabPODO
        '
        Me.TabPODO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO7)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO4)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO5)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO6)
        Me.TabPODO.Controls.Add(Me.cmdUpdatePODO)
        Me.TabPODO.Controls.Add(Me.cmdRestorePODO)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO2)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO3)
        Me.TabPODO.Location = New System.Drawing.Point(4, 23)
        Me.TabPODO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Name = "TabPODO"
        Me.TabPODO.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Size = New System.Drawing.Size(262, 263)
        Me.TabPODO.TabIndex = 1
        Me.TabPODO.Text = "Power On Digital Output"
        '
        'cmdPowerOnDO7
        '
        Me.cmdPowerOnDO7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO7.Image = CType(resources.GetObject("cmdPowerOnDO7.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO7.Location = New System.Drawing.Point(52, 70)
        Me.cmdPowerOnDO7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO7.Name = "cmdPowerOnDO7"
        Me.cmdPowerOnDO7.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO7.TabIndex = 19
        Me.cmdPowerOnDO7.Tag = "0"
        Me.cmdPowerOnDO7.Text = "DO 7"
        Me.cmdPowerOnDO7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO7.UseVisualStyleBackColor = True
        Me.cmdPowerOnDO7.Visible = False
        '
        'cmdPowerOnDO4
        '
        Me.cmdPowerOnDO4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO4.Image = CType(resources.GetObject("cmdPowerOnDO4.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO4.Location = New System.Drawing.Point(169, 70)
        Me.cmdPowerOnDO4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO4.Name = "cmdPowerOnDO4"
        Me.cmdPowerOnDO4.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO4.TabIndex = 16
        Me.cmdPowerOnDO4.Tag = "0"
        Me.cmdPowerOnDO4.Text = "DO 4"
        Me.cmdPowerOnDO4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO4.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO5
        '
        Me.cmdPowerOnDO5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO5.Image = CType(resources.GetObject("cmdPowerOnDO5.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO5.Location = New System.Drawing.Point(130, 70)
        Me.cmdPowerOnDO5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO5.Name = "cmdPowerOnDO5"
        Me.cmdPowerOnDO5.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO5.TabIndex = 17
        Me.cmdPowerOnDO5.Tag = "0"
        Me.cmdPowerOnDO5.Text = "DO 5"
        Me.cmdPowerOnDO5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO5.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO6
        '
        Me.cmdPowerOnDO6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO6.Image = CType(resources.GetObject("cmdPowerOnDO6.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO6.Location = New System.Drawing.Point(91, 70)
        Me.cmdPowerOnDO6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO6.Name = "cmdPowerOnDO6"
        Me.cmdPowerOnDO6.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO6.TabIndex = 18
        Me.cmdPowerOnDO6.Tag = "0"
        Me.cmdPowerOnDO6.Text = "DO 6"
        Me.cmdPowerOnDO6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO6.UseVisualStyleBackColor = True
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(149, 169)
        Me.cmdUpdatePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePODO.Name = "cmdUpdatePODO"
        Me.cmdUpdatePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePODO.TabIndex = 15
        Me.cmdUpdatePODO.Text = "Update"
        Me.cmdUpdatePODO.UseVisualStyleBackColor = True
        '
        'cmdRestorePODO
        '
        Me.cmdRestorePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePODO.Location = New System.Drawing.Point(52, 169)
        Me.cmdRestorePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePODO.Name = "cmdRestorePODO"
        Me.cmdRestorePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePODO.TabIndex = 14
        Me.cmdRestorePODO.Text = "Restore"
        Me.cmdRestorePODO.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO0
        '
        Me.cmdPowerOnDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO0.Image = CType(resources.GetObject("cmdPowerOnDO0.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(169, 34)
        Me.cmdPowerOnDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO0.Name = "cmdPowerOnDO0"
        Me.cmdPowerOnDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO0.TabIndex = 0
        Me.cmdPowerOnDO0.Tag = "0"
        Me.cmdPowerOnDO0.Text = "DO 0"
        Me.cmdPowerOnDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO0.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO1
        '
        Me.cmdPowerOnDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO1.Image = CType(resources.GetObject("cmdPowerOnDO1.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(130, 34)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 1
        Me.cmdPowerOnDO1.Tag = "0"
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO2
        '
        Me.cmdPowerOnDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO2.Image = CType(resources.GetObject("cmdPowerOnDO2.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO2.Location = New System.Drawing.Point(91, 34)
        Me.cmdPowerOnDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO2.Name = "cmdPowerOnDO2"
        Me.cmdPowerOnDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO2.TabIndex = 2
        Me.cmdPowerOnDO2.Tag = "0"
        Me.cmdPowerOnDO2.Text = "DO 2"
        Me.cmdPowerOnDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO2.UseVisualStyleBackColor = True
        '
        'cmdPowerOnDO3
        '
        Me.cmdPowerOnDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO3.Image = CType(resources.GetObject("cmdPowerOnDO3.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO3.Location = New System.Drawing.Point(52, 34)
        Me.cmdPowerOnDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO3.Name = "cmdPowerOnDO3"
        Me.cmdPowerOnDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO3.TabIndex = 3
        Me.cmdPowerOnDO3.Tag = "0"
        Me.cmdPowerOnDO3.Text = "DO 3"
        Me.cmdPowerOnDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO3.UseVisualStyleBackColor = True
        '
        'TabIDCode
        '
        Me.TabIDCode.BackColor = System.Drawing.SystemColors.Control
        Me.TabIDCode.Controls.Add(Me.cmdUpdateIDCode)
        Me.TabIDCode.Controls.Add(Me.cmdRestoreIDCode)
        Me.TabIDCode.Controls.Add(Me.txtIDCode3)
        Me.TabIDCode.Controls.Add(Me.lblIDCode)
        Me.TabIDCode.Controls.Add(Me.txtIDCode1)
        Me.TabIDCode.Location = New System.Drawing.Point(4, 23)
        Me.TabIDCode.Name = "TabIDCode"
        Me.TabIDCode.Size = New System.Drawing.Size(262, 263)
        Me.TabIDCode.TabIndex = 3
        Me.TabIDCode.Text = "ID Code"
        '
        'cmdUpdateIDCode
        '
        Me.cmdUpdateIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateIDCode.Location = New System.Drawing.Point(149, 154)
        Me.cmdUpdateIDCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateIDCode.Name = "cmdUpdateIDCode"
        Me.cmdUpdateIDCode.Size = New System.Drawing.Size(61, 27)
        Me.cmdUpdateIDCode.TabIndex = 108
        Me.cmdUpdateIDCode.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdUpdateIDCode, "Update module's ID code")
        Me.cmdUpdateIDCode.UseVisualStyleBackColor = True
        Me.cmdUpdateIDCode.Visible = False
        '
        'cmdRestoreIDCode
        '
        Me.cmdRestoreIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreIDCode.Location = New System.Drawing.Point(52, 154)
        Me.cmdRestoreIDCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreIDCode.Name = "cmdRestoreIDCode"
        Me.cmdRestoreIDCode.Size = New System.Drawing.Size(61, 27)
        Me.cmdRestoreIDCode.TabIndex = 107
        Me.cmdRestoreIDCode.Text = "Restore"
        Me.cmdRestoreIDCode.UseVisualStyleBackColor = True
        Me.cmdRestoreIDCode.Visible = False
        '
        'txtIDCode3
        '
        Me.txtIDCode3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCode3.Location = New System.Drawing.Point(141, 86)
        Me.txtIDCode3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIDCode3.MaxLength = 4
        Me.txtIDCode3.Name = "txtIDCode3"
        Me.txtIDCode3.ReadOnly = True
        Me.txtIDCode3.Size = New System.Drawing.Size(54, 21)
        Me.txtIDCode3.TabIndex = 106
        '
        'lblIDCode
        '
        Me.lblIDCode.AutoSize = True
        Me.lblIDCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIDCode.Location = New System.Drawing.Point(50, 73)
        Me.lblIDCode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIDCode.Name = "lblIDCode"
        Me.lblIDCode.Size = New System.Drawing.Size(88, 15)
        Me.lblIDCode.TabIndex = 105
        Me.lblIDCode.Text = "ID_Code (Hex)"
        '
        'txtIDCode1
        '
        Me.txtIDCode1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDCode1.Location = New System.Drawing.Point(141, 55)
        Me.txtIDCode1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtIDCode1.MaxLength = 4
        Me.txtIDCode1.Name = "txtIDCode1"
        Me.txtIDCode1.ReadOnly = True
        Me.txtIDCode1.Size = New System.Drawing.Size(54, 21)
        Me.txtIDCode1.TabIndex = 104
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.TextBox1)
        Me.grpARModules.Controls.Add(Me.Label63)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.Label26)
        Me.grpARModules.Controls.Add(Me.txtCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSFlag)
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
        Me.grpARModules.Controls.Add(Me.Label1)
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
        Me.grpARModules.Size = New System.Drawing.Size(235, 290)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 3016 Modbus "
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(88, 103)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 21)
        Me.TextBox1.TabIndex = 37
        Me.TextBox1.Text = "8"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(16, 106)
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
        Me.cmdUp.Location = New System.Drawing.Point(202, 18)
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
        Me.cmdDown.Location = New System.Drawing.Point(202, 30)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 20)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(9, 260)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(127, 15)
        Me.Label26.TabIndex = 34
        Me.Label26.Text = "Comm Safety Flag :"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSEnable
        '
        Me.txtCSEnable.Enabled = False
        Me.txtCSEnable.Location = New System.Drawing.Point(137, 257)
        Me.txtCSEnable.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSEnable.Name = "txtCSEnable"
        Me.txtCSEnable.Size = New System.Drawing.Size(65, 21)
        Me.txtCSEnable.TabIndex = 33
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(26, 230)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 32
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 185)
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
        Me.Label25.Location = New System.Drawing.Point(16, 191)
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
        Me.txtVer.Location = New System.Drawing.Point(88, 188)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(88, 158)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 161)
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
        Me.cboStopBits.Location = New System.Drawing.Point(88, 129)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 132)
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
        Me.cboParity.Location = New System.Drawing.Point(88, 74)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 78)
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
        Me.cboBaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(88, 46)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Dec"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 214)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 15)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "The Last Modified Time :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(67, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 20)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 50)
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
        Me.Label4.Location = New System.Drawing.Point(16, 23)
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
        'DigitalOutputForm6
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
        Me.Name = "DigitalOutputForm6"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabRFValue.ResumeLayout(False)
        Me.TabCounter.ResumeLayout(False)
        Me.TabCounter.PerformLayout()
        Me.TabTimer.ResumeLayout(False)
        Me.TabTimer.PerformLayout()
        Me.TabSC.ResumeLayout(False)
        Me.TabSC.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControlMode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabControlButton.ResumeLayout(False)
        Me.TabControlButton.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.picDI6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.TabIDCode.ResumeLayout(False)
        Me.TabIDCode.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
