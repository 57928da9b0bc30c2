Partial Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm5))
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.picModule = New System.Windows.Forms.Panel()
        Me.SSTab = New System.Windows.Forms.TabControl()
        Me.Tab1 = New System.Windows.Forms.TabPage()
        Me.btnSMFlag = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bb24 = New System.Windows.Forms.Button()
        Me.bb25 = New System.Windows.Forms.Button()
        Me.bb26 = New System.Windows.Forms.Button()
        Me.bb27 = New System.Windows.Forms.Button()
        Me.bb28 = New System.Windows.Forms.Button()
        Me.bb29 = New System.Windows.Forms.Button()
        Me.bb31 = New System.Windows.Forms.Button()
        Me.bb30 = New System.Windows.Forms.Button()
        Me.bb16 = New System.Windows.Forms.Button()
        Me.bb17 = New System.Windows.Forms.Button()
        Me.bb18 = New System.Windows.Forms.Button()
        Me.bb19 = New System.Windows.Forms.Button()
        Me.bb20 = New System.Windows.Forms.Button()
        Me.bb21 = New System.Windows.Forms.Button()
        Me.bb23 = New System.Windows.Forms.Button()
        Me.bb22 = New System.Windows.Forms.Button()
        Me.bb8 = New System.Windows.Forms.Button()
        Me.bb9 = New System.Windows.Forms.Button()
        Me.bb10 = New System.Windows.Forms.Button()
        Me.bb11 = New System.Windows.Forms.Button()
        Me.bb12 = New System.Windows.Forms.Button()
        Me.bb13 = New System.Windows.Forms.Button()
        Me.bb15 = New System.Windows.Forms.Button()
        Me.bb14 = New System.Windows.Forms.Button()
        Me.bb0 = New System.Windows.Forms.Button()
        Me.bb1 = New System.Windows.Forms.Button()
        Me.bb2 = New System.Windows.Forms.Button()
        Me.bb3 = New System.Windows.Forms.Button()
        Me.bb4 = New System.Windows.Forms.Button()
        Me.bb5 = New System.Windows.Forms.Button()
        Me.bb7 = New System.Windows.Forms.Button()
        Me.bb6 = New System.Windows.Forms.Button()
        Me.Tab2 = New System.Windows.Forms.TabPage()
        Me.cmdUpdateCounter = New System.Windows.Forms.Button()
        Me.cmdRestoreCounter = New System.Windows.Forms.Button()
        Me.ValueLabel15 = New System.Windows.Forms.Label()
        Me.ValueLabel14 = New System.Windows.Forms.Label()
        Me.ValueLabel13 = New System.Windows.Forms.Label()
        Me.ValueLabel12 = New System.Windows.Forms.Label()
        Me.txtC12 = New System.Windows.Forms.TextBox()
        Me.txtC13 = New System.Windows.Forms.TextBox()
        Me.txtC14 = New System.Windows.Forms.TextBox()
        Me.txtC15 = New System.Windows.Forms.TextBox()
        Me.ValueLabel11 = New System.Windows.Forms.Label()
        Me.ValueLabel10 = New System.Windows.Forms.Label()
        Me.ValueLabel9 = New System.Windows.Forms.Label()
        Me.txtC8 = New System.Windows.Forms.TextBox()
        Me.txtC9 = New System.Windows.Forms.TextBox()
        Me.txtC10 = New System.Windows.Forms.TextBox()
        Me.txtC11 = New System.Windows.Forms.TextBox()
        Me.ValueLabel8 = New System.Windows.Forms.Label()
        Me.ValueLabel7 = New System.Windows.Forms.Label()
        Me.ValueLabel6 = New System.Windows.Forms.Label()
        Me.ValueLabel5 = New System.Windows.Forms.Label()
        Me.ValueLabel4 = New System.Windows.Forms.Label()
        Me.txtC4 = New System.Windows.Forms.TextBox()
        Me.txtC5 = New System.Windows.Forms.TextBox()
        Me.txtC6 = New System.Windows.Forms.TextBox()
        Me.txtC7 = New System.Windows.Forms.TextBox()
        Me.CounterLabel3 = New System.Windows.Forms.Label()
        Me.CounterLabel2 = New System.Windows.Forms.Label()
        Me.CounterLabel1 = New System.Windows.Forms.Label()
        Me.txtC0 = New System.Windows.Forms.TextBox()
        Me.txtC1 = New System.Windows.Forms.TextBox()
        Me.txtC2 = New System.Windows.Forms.TextBox()
        Me.txtC3 = New System.Windows.Forms.TextBox()
        Me.CounterLabel0 = New System.Windows.Forms.Label()
        Me.Tab3 = New System.Windows.Forms.TabPage()
        Me.cmdUpdateTimer = New System.Windows.Forms.Button()
        Me.cmdRestoreTimer = New System.Windows.Forms.Button()
        Me.TimerLabel15 = New System.Windows.Forms.Label()
        Me.TimerLabel14 = New System.Windows.Forms.Label()
        Me.TimerLabel13 = New System.Windows.Forms.Label()
        Me.TimerLabel11 = New System.Windows.Forms.Label()
        Me.TimerLabel12 = New System.Windows.Forms.Label()
        Me.TimerLabel10 = New System.Windows.Forms.Label()
        Me.TimerLabel9 = New System.Windows.Forms.Label()
        Me.txtT8 = New System.Windows.Forms.TextBox()
        Me.txtT9 = New System.Windows.Forms.TextBox()
        Me.txtT10 = New System.Windows.Forms.TextBox()
        Me.txtT11 = New System.Windows.Forms.TextBox()
        Me.txtT12 = New System.Windows.Forms.TextBox()
        Me.txtT13 = New System.Windows.Forms.TextBox()
        Me.txtT14 = New System.Windows.Forms.TextBox()
        Me.txtT15 = New System.Windows.Forms.TextBox()
        Me.TimerLabel8 = New System.Windows.Forms.Label()
        Me.TimerLabel7 = New System.Windows.Forms.Label()
        Me.TimerLabel6 = New System.Windows.Forms.Label()
        Me.TimerLabel5 = New System.Windows.Forms.Label()
        Me.TimerLabel3 = New System.Windows.Forms.Label()
        Me.TimerLabel4 = New System.Windows.Forms.Label()
        Me.TimerLabel2 = New System.Windows.Forms.Label()
        Me.TimerLabel1 = New System.Windows.Forms.Label()
        Me.txtT0 = New System.Windows.Forms.TextBox()
        Me.txtT1 = New System.Windows.Forms.TextBox()
        Me.txtT2 = New System.Windows.Forms.TextBox()
        Me.txtT3 = New System.Windows.Forms.TextBox()
        Me.txtT4 = New System.Windows.Forms.TextBox()
        Me.txtT5 = New System.Windows.Forms.TextBox()
        Me.txtT6 = New System.Windows.Forms.TextBox()
        Me.txtT7 = New System.Windows.Forms.TextBox()
        Me.TimerLabel0 = New System.Windows.Forms.Label()
        Me.Tab4 = New System.Windows.Forms.TabPage()
        Me.lblCounter15 = New System.Windows.Forms.Label()
        Me.lblCounter14 = New System.Windows.Forms.Label()
        Me.lblCounter13 = New System.Windows.Forms.Label()
        Me.lblCounter12 = New System.Windows.Forms.Label()
        Me.txtCounter12 = New System.Windows.Forms.TextBox()
        Me.txtCounter13 = New System.Windows.Forms.TextBox()
        Me.txtCounter14 = New System.Windows.Forms.TextBox()
        Me.txtCounter15 = New System.Windows.Forms.TextBox()
        Me.lblCounter11 = New System.Windows.Forms.Label()
        Me.lblCounter10 = New System.Windows.Forms.Label()
        Me.lblCounter9 = New System.Windows.Forms.Label()
        Me.txtCounter8 = New System.Windows.Forms.TextBox()
        Me.txtCounter9 = New System.Windows.Forms.TextBox()
        Me.txtCounter10 = New System.Windows.Forms.TextBox()
        Me.txtCounter11 = New System.Windows.Forms.TextBox()
        Me.lblCounter8 = New System.Windows.Forms.Label()
        Me.lblCounter7 = New System.Windows.Forms.Label()
        Me.lblCounter6 = New System.Windows.Forms.Label()
        Me.lblCounter5 = New System.Windows.Forms.Label()
        Me.lblCounter4 = New System.Windows.Forms.Label()
        Me.txtCounter4 = New System.Windows.Forms.TextBox()
        Me.txtCounter5 = New System.Windows.Forms.TextBox()
        Me.txtCounter6 = New System.Windows.Forms.TextBox()
        Me.txtCounter7 = New System.Windows.Forms.TextBox()
        Me.lblCounter3 = New System.Windows.Forms.Label()
        Me.lblCounter2 = New System.Windows.Forms.Label()
        Me.lblCounter1 = New System.Windows.Forms.Label()
        Me.txtCounter0 = New System.Windows.Forms.TextBox()
        Me.txtCounter1 = New System.Windows.Forms.TextBox()
        Me.txtCounter2 = New System.Windows.Forms.TextBox()
        Me.txtCounter3 = New System.Windows.Forms.TextBox()
        Me.lblCounter0 = New System.Windows.Forms.Label()
        Me.Tab5 = New System.Windows.Forms.TabPage()
        Me.lblTimer15 = New System.Windows.Forms.Label()
        Me.lblTimer14 = New System.Windows.Forms.Label()
        Me.lblTimer13 = New System.Windows.Forms.Label()
        Me.lblTimer11 = New System.Windows.Forms.Label()
        Me.lblTimer12 = New System.Windows.Forms.Label()
        Me.lblTimer10 = New System.Windows.Forms.Label()
        Me.lblTimer9 = New System.Windows.Forms.Label()
        Me.txtTimer8 = New System.Windows.Forms.TextBox()
        Me.txtTimer9 = New System.Windows.Forms.TextBox()
        Me.txtTimer10 = New System.Windows.Forms.TextBox()
        Me.txtTimer11 = New System.Windows.Forms.TextBox()
        Me.txtTimer12 = New System.Windows.Forms.TextBox()
        Me.txtTimer13 = New System.Windows.Forms.TextBox()
        Me.txtTimer14 = New System.Windows.Forms.TextBox()
        Me.txtTimer15 = New System.Windows.Forms.TextBox()
        Me.lblTimer8 = New System.Windows.Forms.Label()
        Me.lblTimer7 = New System.Windows.Forms.Label()
        Me.lblTimer6 = New System.Windows.Forms.Label()
        Me.lblTimer5 = New System.Windows.Forms.Label()
        Me.lblTimer3 = New System.Windows.Forms.Label()
        Me.lblTimer4 = New System.Windows.Forms.Label()
        Me.lblTimer2 = New System.Windows.Forms.Label()
        Me.lblTimer1 = New System.Windows.Forms.Label()
        Me.txtTimer0 = New System.Windows.Forms.TextBox()
        Me.txtTimer1 = New System.Windows.Forms.TextBox()
        Me.txtTimer2 = New System.Windows.Forms.TextBox()
        Me.txtTimer3 = New System.Windows.Forms.TextBox()
        Me.txtTimer4 = New System.Windows.Forms.TextBox()
        Me.txtTimer5 = New System.Windows.Forms.TextBox()
        Me.txtTimer6 = New System.Windows.Forms.TextBox()
        Me.txtTimer7 = New System.Windows.Forms.TextBox()
        Me.lblTimer0 = New System.Windows.Forms.Label()
        Me.Tab6 = New System.Windows.Forms.TabPage()
        Me.lblRFSettings = New System.Windows.Forms.Label()
        Me.cmdRFSettings = New System.Windows.Forms.Button()
        Me.cboStopControl = New System.Windows.Forms.ComboBox()
        Me.lblStopControl = New System.Windows.Forms.Label()
        Me.cmdUpdateControl = New System.Windows.Forms.Button()
        Me.cmdRestoreControl = New System.Windows.Forms.Button()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.grpDI = New System.Windows.Forms.GroupBox()
        Me.lblDI6 = New System.Windows.Forms.Label()
        Me.lblDI7 = New System.Windows.Forms.Label()
        Me.picDI6 = New System.Windows.Forms.PictureBox()
        Me.picDI7 = New System.Windows.Forms.PictureBox()
        Me.lblDI4 = New System.Windows.Forms.Label()
        Me.lblDI5 = New System.Windows.Forms.Label()
        Me.picDI4 = New System.Windows.Forms.PictureBox()
        Me.picDI5 = New System.Windows.Forms.PictureBox()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.lblDI3 = New System.Windows.Forms.Label()
        Me.picDI2 = New System.Windows.Forms.PictureBox()
        Me.picDI3 = New System.Windows.Forms.PictureBox()
        Me.lblDI0 = New System.Windows.Forms.Label()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.picDI0 = New System.Windows.Forms.PictureBox()
        Me.picDI1 = New System.Windows.Forms.PictureBox()
        Me.txtDI = New System.Windows.Forms.TextBox()
        Me.lblHexDI = New System.Windows.Forms.Label()
        Me.grpDO = New System.Windows.Forms.GroupBox()
        Me.txtDO = New System.Windows.Forms.TextBox()
        Me.lblHexDO = New System.Windows.Forms.Label()
        Me.cmdDO0 = New System.Windows.Forms.Button()
        Me.cmdDO1 = New System.Windows.Forms.Button()
        Me.cmdDO2 = New System.Windows.Forms.Button()
        Me.cmdDO3 = New System.Windows.Forms.Button()
        Me.SSTabModule = New System.Windows.Forms.TabControl()
        Me.TabMapping = New System.Windows.Forms.TabPage()
        Me.GridMapping = New System.Windows.Forms.DataGridView()
        Me.TabCFS = New System.Windows.Forms.TabPage()
        Me.cmdUpdateCFS = New System.Windows.Forms.Button()
        Me.cmdRestoreCFS = New System.Windows.Forms.Button()
        Me.lblsec = New System.Windows.Forms.Label()
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox()
        Me.lblTimeoutCFS = New System.Windows.Forms.Label()
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe2 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe3 = New System.Windows.Forms.Button()
        Me.TabPODO = New System.Windows.Forms.TabPage()
        Me.cmdUpdatePODO = New System.Windows.Forms.Button()
        Me.cmdRestorePODO = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button()
        Me.TabRemarks = New System.Windows.Forms.TabPage()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.cmdUpdateRemarks = New System.Windows.Forms.Button()
        Me.cmdRestoreRemarks = New System.Windows.Forms.Button()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.TabVerification = New System.Windows.Forms.TabPage()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.cmdUpdatePassword = New System.Windows.Forms.Button()
        Me.cmdRestorePassword = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.grpARModules = New System.Windows.Forms.GroupBox()
        Me.txtDataBit = New System.Windows.Forms.TextBox()
        Me.lblDataBit = New System.Windows.Forms.Label()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.txtDec = New System.Windows.Forms.TextBox()
        Me.lblCSEnable = New System.Windows.Forms.Label()
        Me.txtCSEnable = New System.Windows.Forms.TextBox()
        Me.txtCSFlag = New System.Windows.Forms.TextBox()
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.cboProtocol = New System.Windows.Forms.ComboBox()
        Me.lblProtocol = New System.Windows.Forms.Label()
        Me.cboStopBits = New System.Windows.Forms.ComboBox()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.cboParity = New System.Windows.Forms.ComboBox()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cboBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblDec = New System.Windows.Forms.Label()
        Me.lblCSFlag = New System.Windows.Forms.Label()
        Me.lblHex = New System.Windows.Forms.Label()
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTab.SuspendLayout()
        Me.Tab1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Tab2.SuspendLayout()
        Me.Tab3.SuspendLayout()
        Me.Tab4.SuspendLayout()
        Me.Tab5.SuspendLayout()
        Me.Tab6.SuspendLayout()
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
        Me.TabRemarks.SuspendLayout()
        Me.TabVerification.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTab)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(740, 604)
        Me.picModule.TabIndex = 4
        '
        'SSTab
        '
        Me.SSTab.Controls.Add(Me.Tab1)
        Me.SSTab.Controls.Add(Me.Tab2)
        Me.SSTab.Controls.Add(Me.Tab3)
        Me.SSTab.Controls.Add(Me.Tab4)
        Me.SSTab.Controls.Add(Me.Tab5)
        Me.SSTab.Controls.Add(Me.Tab6)
        Me.SSTab.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.SSTab.Location = New System.Drawing.Point(12, 447)
        Me.SSTab.Name = "SSTab"
        Me.SSTab.SelectedIndex = 0
        Me.SSTab.Size = New System.Drawing.Size(698, 146)
        Me.SSTab.TabIndex = 69
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.SystemColors.Control
        Me.Tab1.Controls.Add(Me.btnSMFlag)
        Me.Tab1.Controls.Add(Me.GroupBox1)
        Me.Tab1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Tab1.Location = New System.Drawing.Point(4, 23)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab1.Size = New System.Drawing.Size(690, 119)
        Me.Tab1.TabIndex = 0
        Me.Tab1.Text = "M/SM Flag"
        '
        'btnSMFlag
        '
        Me.btnSMFlag.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.btnSMFlag.Location = New System.Drawing.Point(617, 28)
        Me.btnSMFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSMFlag.Name = "btnSMFlag"
        Me.btnSMFlag.Size = New System.Drawing.Size(62, 28)
        Me.btnSMFlag.TabIndex = 623
        Me.btnSMFlag.Text = "SM Flag"
        Me.btnSMFlag.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.bb24)
        Me.GroupBox1.Controls.Add(Me.bb25)
        Me.GroupBox1.Controls.Add(Me.bb26)
        Me.GroupBox1.Controls.Add(Me.bb27)
        Me.GroupBox1.Controls.Add(Me.bb28)
        Me.GroupBox1.Controls.Add(Me.bb29)
        Me.GroupBox1.Controls.Add(Me.bb31)
        Me.GroupBox1.Controls.Add(Me.bb30)
        Me.GroupBox1.Controls.Add(Me.bb16)
        Me.GroupBox1.Controls.Add(Me.bb17)
        Me.GroupBox1.Controls.Add(Me.bb18)
        Me.GroupBox1.Controls.Add(Me.bb19)
        Me.GroupBox1.Controls.Add(Me.bb20)
        Me.GroupBox1.Controls.Add(Me.bb21)
        Me.GroupBox1.Controls.Add(Me.bb23)
        Me.GroupBox1.Controls.Add(Me.bb22)
        Me.GroupBox1.Controls.Add(Me.bb8)
        Me.GroupBox1.Controls.Add(Me.bb9)
        Me.GroupBox1.Controls.Add(Me.bb10)
        Me.GroupBox1.Controls.Add(Me.bb11)
        Me.GroupBox1.Controls.Add(Me.bb12)
        Me.GroupBox1.Controls.Add(Me.bb13)
        Me.GroupBox1.Controls.Add(Me.bb15)
        Me.GroupBox1.Controls.Add(Me.bb14)
        Me.GroupBox1.Controls.Add(Me.bb0)
        Me.GroupBox1.Controls.Add(Me.bb1)
        Me.GroupBox1.Controls.Add(Me.bb2)
        Me.GroupBox1.Controls.Add(Me.bb3)
        Me.GroupBox1.Controls.Add(Me.bb4)
        Me.GroupBox1.Controls.Add(Me.bb5)
        Me.GroupBox1.Controls.Add(Me.bb7)
        Me.GroupBox1.Controls.Add(Me.bb6)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(597, 101)
        Me.GroupBox1.TabIndex = 622
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " M Flag "
        '
        'bb24
        '
        Me.bb24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb24.Image = CType(resources.GetObject("bb24.Image"), System.Drawing.Image)
        Me.bb24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb24.Location = New System.Drawing.Point(262, 55)
        Me.bb24.Margin = New System.Windows.Forms.Padding(2)
        Me.bb24.Name = "bb24"
        Me.bb24.Size = New System.Drawing.Size(36, 36)
        Me.bb24.TabIndex = 646
        Me.bb24.Text = "24"
        Me.bb24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb24.UseVisualStyleBackColor = True
        '
        'bb25
        '
        Me.bb25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb25.Image = CType(resources.GetObject("bb25.Image"), System.Drawing.Image)
        Me.bb25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb25.Location = New System.Drawing.Point(226, 55)
        Me.bb25.Margin = New System.Windows.Forms.Padding(2)
        Me.bb25.Name = "bb25"
        Me.bb25.Size = New System.Drawing.Size(36, 36)
        Me.bb25.TabIndex = 647
        Me.bb25.Text = "25"
        Me.bb25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb25.UseVisualStyleBackColor = True
        '
        'bb26
        '
        Me.bb26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb26.Image = CType(resources.GetObject("bb26.Image"), System.Drawing.Image)
        Me.bb26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb26.Location = New System.Drawing.Point(190, 55)
        Me.bb26.Margin = New System.Windows.Forms.Padding(2)
        Me.bb26.Name = "bb26"
        Me.bb26.Size = New System.Drawing.Size(36, 36)
        Me.bb26.TabIndex = 648
        Me.bb26.Text = "26"
        Me.bb26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb26.UseVisualStyleBackColor = True
        '
        'bb27
        '
        Me.bb27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb27.Image = CType(resources.GetObject("bb27.Image"), System.Drawing.Image)
        Me.bb27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb27.Location = New System.Drawing.Point(154, 55)
        Me.bb27.Margin = New System.Windows.Forms.Padding(2)
        Me.bb27.Name = "bb27"
        Me.bb27.Size = New System.Drawing.Size(36, 36)
        Me.bb27.TabIndex = 649
        Me.bb27.Text = "27"
        Me.bb27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb27.UseVisualStyleBackColor = True
        '
        'bb28
        '
        Me.bb28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb28.Image = CType(resources.GetObject("bb28.Image"), System.Drawing.Image)
        Me.bb28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb28.Location = New System.Drawing.Point(118, 55)
        Me.bb28.Margin = New System.Windows.Forms.Padding(2)
        Me.bb28.Name = "bb28"
        Me.bb28.Size = New System.Drawing.Size(36, 36)
        Me.bb28.TabIndex = 650
        Me.bb28.Text = "28"
        Me.bb28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb28.UseVisualStyleBackColor = True
        '
        'bb29
        '
        Me.bb29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb29.Image = CType(resources.GetObject("bb29.Image"), System.Drawing.Image)
        Me.bb29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb29.Location = New System.Drawing.Point(82, 55)
        Me.bb29.Margin = New System.Windows.Forms.Padding(2)
        Me.bb29.Name = "bb29"
        Me.bb29.Size = New System.Drawing.Size(36, 36)
        Me.bb29.TabIndex = 651
        Me.bb29.Text = "29"
        Me.bb29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb29.UseVisualStyleBackColor = True
        '
        'bb31
        '
        Me.bb31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb31.Image = CType(resources.GetObject("bb31.Image"), System.Drawing.Image)
        Me.bb31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb31.Location = New System.Drawing.Point(10, 55)
        Me.bb31.Margin = New System.Windows.Forms.Padding(2)
        Me.bb31.Name = "bb31"
        Me.bb31.Size = New System.Drawing.Size(36, 36)
        Me.bb31.TabIndex = 653
        Me.bb31.Text = "31"
        Me.bb31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb31.UseVisualStyleBackColor = True
        '
        'bb30
        '
        Me.bb30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb30.Image = CType(resources.GetObject("bb30.Image"), System.Drawing.Image)
        Me.bb30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb30.Location = New System.Drawing.Point(46, 55)
        Me.bb30.Margin = New System.Windows.Forms.Padding(2)
        Me.bb30.Name = "bb30"
        Me.bb30.Size = New System.Drawing.Size(36, 36)
        Me.bb30.TabIndex = 652
        Me.bb30.Text = "30"
        Me.bb30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb30.UseVisualStyleBackColor = True
        '
        'bb16
        '
        Me.bb16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.bb16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb16.Location = New System.Drawing.Point(550, 55)
        Me.bb16.Margin = New System.Windows.Forms.Padding(2)
        Me.bb16.Name = "bb16"
        Me.bb16.Size = New System.Drawing.Size(36, 36)
        Me.bb16.TabIndex = 638
        Me.bb16.Text = "16"
        Me.bb16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb16.UseVisualStyleBackColor = True
        '
        'bb17
        '
        Me.bb17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.bb17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb17.Location = New System.Drawing.Point(514, 55)
        Me.bb17.Margin = New System.Windows.Forms.Padding(2)
        Me.bb17.Name = "bb17"
        Me.bb17.Size = New System.Drawing.Size(36, 36)
        Me.bb17.TabIndex = 639
        Me.bb17.Text = "17"
        Me.bb17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb17.UseVisualStyleBackColor = True
        '
        'bb18
        '
        Me.bb18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.bb18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb18.Location = New System.Drawing.Point(478, 55)
        Me.bb18.Margin = New System.Windows.Forms.Padding(2)
        Me.bb18.Name = "bb18"
        Me.bb18.Size = New System.Drawing.Size(36, 36)
        Me.bb18.TabIndex = 640
        Me.bb18.Text = "18"
        Me.bb18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb18.UseVisualStyleBackColor = True
        '
        'bb19
        '
        Me.bb19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.bb19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb19.Location = New System.Drawing.Point(442, 55)
        Me.bb19.Margin = New System.Windows.Forms.Padding(2)
        Me.bb19.Name = "bb19"
        Me.bb19.Size = New System.Drawing.Size(36, 36)
        Me.bb19.TabIndex = 641
        Me.bb19.Text = "19"
        Me.bb19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb19.UseVisualStyleBackColor = True
        '
        'bb20
        '
        Me.bb20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.bb20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb20.Location = New System.Drawing.Point(406, 55)
        Me.bb20.Margin = New System.Windows.Forms.Padding(2)
        Me.bb20.Name = "bb20"
        Me.bb20.Size = New System.Drawing.Size(36, 36)
        Me.bb20.TabIndex = 642
        Me.bb20.Text = "20"
        Me.bb20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb20.UseVisualStyleBackColor = True
        '
        'bb21
        '
        Me.bb21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.bb21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb21.Location = New System.Drawing.Point(370, 55)
        Me.bb21.Margin = New System.Windows.Forms.Padding(2)
        Me.bb21.Name = "bb21"
        Me.bb21.Size = New System.Drawing.Size(36, 36)
        Me.bb21.TabIndex = 643
        Me.bb21.Text = "21"
        Me.bb21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb21.UseVisualStyleBackColor = True
        '
        'bb23
        '
        Me.bb23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.bb23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb23.Location = New System.Drawing.Point(298, 55)
        Me.bb23.Margin = New System.Windows.Forms.Padding(2)
        Me.bb23.Name = "bb23"
        Me.bb23.Size = New System.Drawing.Size(36, 36)
        Me.bb23.TabIndex = 645
        Me.bb23.Text = "23"
        Me.bb23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb23.UseVisualStyleBackColor = True
        '
        'bb22
        '
        Me.bb22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.bb22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb22.Location = New System.Drawing.Point(334, 55)
        Me.bb22.Margin = New System.Windows.Forms.Padding(2)
        Me.bb22.Name = "bb22"
        Me.bb22.Size = New System.Drawing.Size(36, 36)
        Me.bb22.TabIndex = 644
        Me.bb22.Text = "22"
        Me.bb22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb22.UseVisualStyleBackColor = True
        '
        'bb8
        '
        Me.bb8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        Me.bb8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb8.Location = New System.Drawing.Point(262, 19)
        Me.bb8.Margin = New System.Windows.Forms.Padding(2)
        Me.bb8.Name = "bb8"
        Me.bb8.Size = New System.Drawing.Size(36, 36)
        Me.bb8.TabIndex = 630
        Me.bb8.Text = "8"
        Me.bb8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb8.UseVisualStyleBackColor = True
        '
        'bb9
        '
        Me.bb9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        Me.bb9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb9.Location = New System.Drawing.Point(226, 19)
        Me.bb9.Margin = New System.Windows.Forms.Padding(2)
        Me.bb9.Name = "bb9"
        Me.bb9.Size = New System.Drawing.Size(36, 36)
        Me.bb9.TabIndex = 631
        Me.bb9.Text = "9"
        Me.bb9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb9.UseVisualStyleBackColor = True
        '
        'bb10
        '
        Me.bb10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.bb10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb10.Location = New System.Drawing.Point(190, 19)
        Me.bb10.Margin = New System.Windows.Forms.Padding(2)
        Me.bb10.Name = "bb10"
        Me.bb10.Size = New System.Drawing.Size(36, 36)
        Me.bb10.TabIndex = 632
        Me.bb10.Text = "10"
        Me.bb10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb10.UseVisualStyleBackColor = True
        '
        'bb11
        '
        Me.bb11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        Me.bb11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb11.Location = New System.Drawing.Point(154, 19)
        Me.bb11.Margin = New System.Windows.Forms.Padding(2)
        Me.bb11.Name = "bb11"
        Me.bb11.Size = New System.Drawing.Size(36, 36)
        Me.bb11.TabIndex = 633
        Me.bb11.Text = "11"
        Me.bb11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb11.UseVisualStyleBackColor = True
        '
        'bb12
        '
        Me.bb12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        Me.bb12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb12.Location = New System.Drawing.Point(118, 19)
        Me.bb12.Margin = New System.Windows.Forms.Padding(2)
        Me.bb12.Name = "bb12"
        Me.bb12.Size = New System.Drawing.Size(36, 36)
        Me.bb12.TabIndex = 634
        Me.bb12.Text = "12"
        Me.bb12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb12.UseVisualStyleBackColor = True
        '
        'bb13
        '
        Me.bb13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        Me.bb13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb13.Location = New System.Drawing.Point(82, 19)
        Me.bb13.Margin = New System.Windows.Forms.Padding(2)
        Me.bb13.Name = "bb13"
        Me.bb13.Size = New System.Drawing.Size(36, 36)
        Me.bb13.TabIndex = 635
        Me.bb13.Text = "13"
        Me.bb13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb13.UseVisualStyleBackColor = True
        '
        'bb15
        '
        Me.bb15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.bb15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb15.Location = New System.Drawing.Point(10, 19)
        Me.bb15.Margin = New System.Windows.Forms.Padding(2)
        Me.bb15.Name = "bb15"
        Me.bb15.Size = New System.Drawing.Size(36, 36)
        Me.bb15.TabIndex = 637
        Me.bb15.Text = "15"
        Me.bb15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb15.UseVisualStyleBackColor = True
        '
        'bb14
        '
        Me.bb14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
        Me.bb14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb14.Location = New System.Drawing.Point(46, 19)
        Me.bb14.Margin = New System.Windows.Forms.Padding(2)
        Me.bb14.Name = "bb14"
        Me.bb14.Size = New System.Drawing.Size(36, 36)
        Me.bb14.TabIndex = 636
        Me.bb14.Text = "14"
        Me.bb14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb14.UseVisualStyleBackColor = True
        '
        'bb0
        '
        Me.bb0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.bb0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb0.Location = New System.Drawing.Point(550, 19)
        Me.bb0.Margin = New System.Windows.Forms.Padding(2)
        Me.bb0.Name = "bb0"
        Me.bb0.Size = New System.Drawing.Size(36, 36)
        Me.bb0.TabIndex = 622
        Me.bb0.Text = "0"
        Me.bb0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb0.UseVisualStyleBackColor = True
        '
        'bb1
        '
        Me.bb1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        Me.bb1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb1.Location = New System.Drawing.Point(514, 19)
        Me.bb1.Margin = New System.Windows.Forms.Padding(2)
        Me.bb1.Name = "bb1"
        Me.bb1.Size = New System.Drawing.Size(36, 36)
        Me.bb1.TabIndex = 623
        Me.bb1.Text = "1"
        Me.bb1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb1.UseVisualStyleBackColor = True
        '
        'bb2
        '
        Me.bb2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.bb2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb2.Location = New System.Drawing.Point(478, 19)
        Me.bb2.Margin = New System.Windows.Forms.Padding(2)
        Me.bb2.Name = "bb2"
        Me.bb2.Size = New System.Drawing.Size(36, 36)
        Me.bb2.TabIndex = 624
        Me.bb2.Text = "2"
        Me.bb2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb2.UseVisualStyleBackColor = True
        '
        'bb3
        '
        Me.bb3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        Me.bb3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb3.Location = New System.Drawing.Point(442, 19)
        Me.bb3.Margin = New System.Windows.Forms.Padding(2)
        Me.bb3.Name = "bb3"
        Me.bb3.Size = New System.Drawing.Size(36, 36)
        Me.bb3.TabIndex = 625
        Me.bb3.Text = "3"
        Me.bb3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb3.UseVisualStyleBackColor = True
        '
        'bb4
        '
        Me.bb4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.bb4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb4.Location = New System.Drawing.Point(406, 19)
        Me.bb4.Margin = New System.Windows.Forms.Padding(2)
        Me.bb4.Name = "bb4"
        Me.bb4.Size = New System.Drawing.Size(36, 36)
        Me.bb4.TabIndex = 626
        Me.bb4.Text = "4"
        Me.bb4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb4.UseVisualStyleBackColor = True
        '
        'bb5
        '
        Me.bb5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        Me.bb5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb5.Location = New System.Drawing.Point(370, 19)
        Me.bb5.Margin = New System.Windows.Forms.Padding(2)
        Me.bb5.Name = "bb5"
        Me.bb5.Size = New System.Drawing.Size(36, 36)
        Me.bb5.TabIndex = 627
        Me.bb5.Text = "5"
        Me.bb5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb5.UseVisualStyleBackColor = True
        '
        'bb7
        '
        Me.bb7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.bb7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb7.Location = New System.Drawing.Point(298, 19)
        Me.bb7.Margin = New System.Windows.Forms.Padding(2)
        Me.bb7.Name = "bb7"
        Me.bb7.Size = New System.Drawing.Size(36, 36)
        Me.bb7.TabIndex = 629
        Me.bb7.Text = "7"
        Me.bb7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb7.UseVisualStyleBackColor = True
        '
        'bb6
        '
        Me.bb6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.bb6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb6.Location = New System.Drawing.Point(334, 19)
        Me.bb6.Margin = New System.Windows.Forms.Padding(2)
        Me.bb6.Name = "bb6"
        Me.bb6.Size = New System.Drawing.Size(36, 36)
        Me.bb6.TabIndex = 628
        Me.bb6.Text = "6"
        Me.bb6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb6.UseVisualStyleBackColor = True
        '
        'Tab2
        '
        Me.Tab2.BackColor = System.Drawing.SystemColors.Control
        Me.Tab2.Controls.Add(Me.cmdUpdateCounter)
        Me.Tab2.Controls.Add(Me.cmdRestoreCounter)
        Me.Tab2.Controls.Add(Me.ValueLabel15)
        Me.Tab2.Controls.Add(Me.ValueLabel14)
        Me.Tab2.Controls.Add(Me.ValueLabel13)
        Me.Tab2.Controls.Add(Me.ValueLabel12)
        Me.Tab2.Controls.Add(Me.txtC12)
        Me.Tab2.Controls.Add(Me.txtC13)
        Me.Tab2.Controls.Add(Me.txtC14)
        Me.Tab2.Controls.Add(Me.txtC15)
        Me.Tab2.Controls.Add(Me.ValueLabel11)
        Me.Tab2.Controls.Add(Me.ValueLabel10)
        Me.Tab2.Controls.Add(Me.ValueLabel9)
        Me.Tab2.Controls.Add(Me.txtC8)
        Me.Tab2.Controls.Add(Me.txtC9)
        Me.Tab2.Controls.Add(Me.txtC10)
        Me.Tab2.Controls.Add(Me.txtC11)
        Me.Tab2.Controls.Add(Me.ValueLabel8)
        Me.Tab2.Controls.Add(Me.ValueLabel7)
        Me.Tab2.Controls.Add(Me.ValueLabel6)
        Me.Tab2.Controls.Add(Me.ValueLabel5)
        Me.Tab2.Controls.Add(Me.ValueLabel4)
        Me.Tab2.Controls.Add(Me.txtC4)
        Me.Tab2.Controls.Add(Me.txtC5)
        Me.Tab2.Controls.Add(Me.txtC6)
        Me.Tab2.Controls.Add(Me.txtC7)
        Me.Tab2.Controls.Add(Me.CounterLabel3)
        Me.Tab2.Controls.Add(Me.CounterLabel2)
        Me.Tab2.Controls.Add(Me.CounterLabel1)
        Me.Tab2.Controls.Add(Me.txtC0)
        Me.Tab2.Controls.Add(Me.txtC1)
        Me.Tab2.Controls.Add(Me.txtC2)
        Me.Tab2.Controls.Add(Me.txtC3)
        Me.Tab2.Controls.Add(Me.CounterLabel0)
        Me.Tab2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Tab2.Location = New System.Drawing.Point(4, 23)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab2.Size = New System.Drawing.Size(690, 119)
        Me.Tab2.TabIndex = 1
        Me.Tab2.Text = "Counter Setting Value"
        '
        'cmdUpdateCounter
        '
        Me.cmdUpdateCounter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCounter.Location = New System.Drawing.Point(473, 62)
        Me.cmdUpdateCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCounter.Name = "cmdUpdateCounter"
        Me.cmdUpdateCounter.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCounter.TabIndex = 210
        Me.cmdUpdateCounter.Text = "Update"
        Me.cmdUpdateCounter.UseVisualStyleBackColor = True
        '
        'cmdRestoreCounter
        '
        Me.cmdRestoreCounter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCounter.Location = New System.Drawing.Point(473, 28)
        Me.cmdRestoreCounter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCounter.Name = "cmdRestoreCounter"
        Me.cmdRestoreCounter.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCounter.TabIndex = 209
        Me.cmdRestoreCounter.Text = "Restore"
        Me.cmdRestoreCounter.UseVisualStyleBackColor = True
        '
        'ValueLabel15
        '
        Me.ValueLabel15.AutoSize = True
        Me.ValueLabel15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel15.Location = New System.Drawing.Point(33, 61)
        Me.ValueLabel15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel15.Name = "lblC15"
        Me.ValueLabel15.Size = New System.Drawing.Size(34, 14)
        Me.ValueLabel15.TabIndex = 208
        Me.ValueLabel15.Text = "C(15)"
        '
        'ValueLabel14
        '
        Me.ValueLabel14.AutoSize = True
        Me.ValueLabel14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel14.Location = New System.Drawing.Point(83, 61)
        Me.ValueLabel14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel14.Name = "lblC14"
        Me.ValueLabel14.Size = New System.Drawing.Size(34, 14)
        Me.ValueLabel14.TabIndex = 207
        Me.ValueLabel14.Text = "C(14)"
        '
        'ValueLabel13
        '
        Me.ValueLabel13.AutoSize = True
        Me.ValueLabel13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel13.Location = New System.Drawing.Point(132, 61)
        Me.ValueLabel13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel13.Name = "lblC13"
        Me.ValueLabel13.Size = New System.Drawing.Size(34, 14)
        Me.ValueLabel13.TabIndex = 206
        Me.ValueLabel13.Text = "C(13)"
        '
        'ValueLabel12
        '
        Me.ValueLabel12.AutoSize = True
        Me.ValueLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel12.Location = New System.Drawing.Point(181, 61)
        Me.ValueLabel12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel12.Name = "lblC12"
        Me.ValueLabel12.Size = New System.Drawing.Size(34, 14)
        Me.ValueLabel12.TabIndex = 205
        Me.ValueLabel12.Text = "C(12)"
        '
        'txtC12
        '
        Me.txtC12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC12.Location = New System.Drawing.Point(175, 76)
        Me.txtC12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC12.MaxLength = 5
        Me.txtC12.Name = "txtC12"
        Me.txtC12.ReadOnly = True
        Me.txtC12.Size = New System.Drawing.Size(45, 20)
        Me.txtC12.TabIndex = 204
        Me.txtC12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC13
        '
        Me.txtC13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC13.Location = New System.Drawing.Point(126, 76)
        Me.txtC13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC13.MaxLength = 5
        Me.txtC13.Name = "txtC13"
        Me.txtC13.ReadOnly = True
        Me.txtC13.Size = New System.Drawing.Size(45, 20)
        Me.txtC13.TabIndex = 203
        Me.txtC13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC14
        '
        Me.txtC14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC14.Location = New System.Drawing.Point(77, 76)
        Me.txtC14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC14.MaxLength = 5
        Me.txtC14.Name = "txtC14"
        Me.txtC14.ReadOnly = True
        Me.txtC14.Size = New System.Drawing.Size(45, 20)
        Me.txtC14.TabIndex = 202
        Me.txtC14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC15
        '
        Me.txtC15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC15.Location = New System.Drawing.Point(28, 76)
        Me.txtC15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC15.MaxLength = 5
        Me.txtC15.Name = "txtC15"
        Me.txtC15.ReadOnly = True
        Me.txtC15.Size = New System.Drawing.Size(45, 20)
        Me.txtC15.TabIndex = 201
        Me.txtC15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueLabel11
        '
        Me.ValueLabel11.AutoSize = True
        Me.ValueLabel11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel11.Location = New System.Drawing.Point(230, 61)
        Me.ValueLabel11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel11.Name = "lblC11"
        Me.ValueLabel11.Size = New System.Drawing.Size(33, 14)
        Me.ValueLabel11.TabIndex = 200
        Me.ValueLabel11.Text = "C(11)"
        '
        'ValueLabel10
        '
        Me.ValueLabel10.AutoSize = True
        Me.ValueLabel10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel10.Location = New System.Drawing.Point(279, 61)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
