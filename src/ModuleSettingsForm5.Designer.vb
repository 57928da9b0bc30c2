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
        Me.ActionButton24 = New System.Windows.Forms.Button()
        Me.ActionButton25 = New System.Windows.Forms.Button()
        Me.ActionButton26 = New System.Windows.Forms.Button()
        Me.ActionButton27 = New System.Windows.Forms.Button()
        Me.ActionButton28 = New System.Windows.Forms.Button()
        Me.ActionButton29 = New System.Windows.Forms.Button()
        Me.ActionButton31 = New System.Windows.Forms.Button()
        Me.ActionButton30 = New System.Windows.Forms.Button()
        Me.ActionButton16 = New System.Windows.Forms.Button()
        Me.ActionButton17 = New System.Windows.Forms.Button()
        Me.ActionButton18 = New System.Windows.Forms.Button()
        Me.ActionButton19 = New System.Windows.Forms.Button()
        Me.ActionButton20 = New System.Windows.Forms.Button()
        Me.ActionButton21 = New System.Windows.Forms.Button()
        Me.ActionButton23 = New System.Windows.Forms.Button()
        Me.ActionButton22 = New System.Windows.Forms.Button()
        Me.ActionButton8 = New System.Windows.Forms.Button()
        Me.ActionButton9 = New System.Windows.Forms.Button()
        Me.ActionButton10 = New System.Windows.Forms.Button()
        Me.ActionButton11 = New System.Windows.Forms.Button()
        Me.ActionButton12 = New System.Windows.Forms.Button()
        Me.ActionButton13 = New System.Windows.Forms.Button()
        Me.ActionButton15 = New System.Windows.Forms.Button()
        Me.ActionButton14 = New System.Windows.Forms.Button()
        Me.ActionButton0 = New System.Windows.Forms.Button()
        Me.ActionButton1 = New System.Windows.Forms.Button()
        Me.ActionButton2 = New System.Windows.Forms.Button()
        Me.ActionButton3 = New System.Windows.Forms.Button()
        Me.ActionButton4 = New System.Windows.Forms.Button()
        Me.ActionButton5 = New System.Windows.Forms.Button()
        Me.ActionButton7 = New System.Windows.Forms.Button()
        Me.ActionButton6 = New System.Windows.Forms.Button()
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
        Me.GroupBox1.Controls.Add(Me.ActionButton24)
        Me.GroupBox1.Controls.Add(Me.ActionButton25)
        Me.GroupBox1.Controls.Add(Me.ActionButton26)
        Me.GroupBox1.Controls.Add(Me.ActionButton27)
        Me.GroupBox1.Controls.Add(Me.ActionButton28)
        Me.GroupBox1.Controls.Add(Me.ActionButton29)
        Me.GroupBox1.Controls.Add(Me.ActionButton31)
        Me.GroupBox1.Controls.Add(Me.ActionButton30)
        Me.GroupBox1.Controls.Add(Me.ActionButton16)
        Me.GroupBox1.Controls.Add(Me.ActionButton17)
        Me.GroupBox1.Controls.Add(Me.ActionButton18)
        Me.GroupBox1.Controls.Add(Me.ActionButton19)
        Me.GroupBox1.Controls.Add(Me.ActionButton20)
        Me.GroupBox1.Controls.Add(Me.ActionButton21)
        Me.GroupBox1.Controls.Add(Me.ActionButton23)
        Me.GroupBox1.Controls.Add(Me.ActionButton22)
        Me.GroupBox1.Controls.Add(Me.ActionButton8)
        Me.GroupBox1.Controls.Add(Me.ActionButton9)
        Me.GroupBox1.Controls.Add(Me.ActionButton10)
        Me.GroupBox1.Controls.Add(Me.ActionButton11)
        Me.GroupBox1.Controls.Add(Me.ActionButton12)
        Me.GroupBox1.Controls.Add(Me.ActionButton13)
        Me.GroupBox1.Controls.Add(Me.ActionButton15)
        Me.GroupBox1.Controls.Add(Me.ActionButton14)
        Me.GroupBox1.Controls.Add(Me.ActionButton0)
        Me.GroupBox1.Controls.Add(Me.ActionButton1)
        Me.GroupBox1.Controls.Add(Me.ActionButton2)
        Me.GroupBox1.Controls.Add(Me.ActionButton3)
        Me.GroupBox1.Controls.Add(Me.ActionButton4)
        Me.GroupBox1.Controls.Add(Me.ActionButton5)
        Me.GroupBox1.Controls.Add(Me.ActionButton7)
        Me.GroupBox1.Controls.Add(Me.ActionButton6)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(597, 101)
        Me.GroupBox1.TabIndex = 622
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " M Flag "
        '
        'ActionButton24
        '
        Me.ActionButton24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton24.Image = CType(resources.GetObject("bb24.Image"), System.Drawing.Image)
        Me.ActionButton24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton24.Location = New System.Drawing.Point(262, 55)
        Me.ActionButton24.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton24.Name = "bb24"
        Me.ActionButton24.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton24.TabIndex = 646
        Me.ActionButton24.Text = "24"
        Me.ActionButton24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton24.UseVisualStyleBackColor = True
        '
        'ActionButton25
        '
        Me.ActionButton25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton25.Image = CType(resources.GetObject("bb25.Image"), System.Drawing.Image)
        Me.ActionButton25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton25.Location = New System.Drawing.Point(226, 55)
        Me.ActionButton25.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton25.Name = "bb25"
        Me.ActionButton25.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton25.TabIndex = 647
        Me.ActionButton25.Text = "25"
        Me.ActionButton25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton25.UseVisualStyleBackColor = True
        '
        'ActionButton26
        '
        Me.ActionButton26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton26.Image = CType(resources.GetObject("bb26.Image"), System.Drawing.Image)
        Me.ActionButton26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton26.Location = New System.Drawing.Point(190, 55)
        Me.ActionButton26.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton26.Name = "bb26"
        Me.ActionButton26.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton26.TabIndex = 648
        Me.ActionButton26.Text = "26"
        Me.ActionButton26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton26.UseVisualStyleBackColor = True
        '
        'ActionButton27
        '
        Me.ActionButton27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton27.Image = CType(resources.GetObject("bb27.Image"), System.Drawing.Image)
        Me.ActionButton27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton27.Location = New System.Drawing.Point(154, 55)
        Me.ActionButton27.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton27.Name = "bb27"
        Me.ActionButton27.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton27.TabIndex = 649
        Me.ActionButton27.Text = "27"
        Me.ActionButton27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton27.UseVisualStyleBackColor = True
        '
        'ActionButton28
        '
        Me.ActionButton28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton28.Image = CType(resources.GetObject("bb28.Image"), System.Drawing.Image)
        Me.ActionButton28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton28.Location = New System.Drawing.Point(118, 55)
        Me.ActionButton28.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton28.Name = "bb28"
        Me.ActionButton28.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton28.TabIndex = 650
        Me.ActionButton28.Text = "28"
        Me.ActionButton28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton28.UseVisualStyleBackColor = True
        '
        'ActionButton29
        '
        Me.ActionButton29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton29.Image = CType(resources.GetObject("bb29.Image"), System.Drawing.Image)
        Me.ActionButton29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton29.Location = New System.Drawing.Point(82, 55)
        Me.ActionButton29.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton29.Name = "bb29"
        Me.ActionButton29.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton29.TabIndex = 651
        Me.ActionButton29.Text = "29"
        Me.ActionButton29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton29.UseVisualStyleBackColor = True
        '
        'ActionButton31
        '
        Me.ActionButton31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton31.Image = CType(resources.GetObject("bb31.Image"), System.Drawing.Image)
        Me.ActionButton31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton31.Location = New System.Drawing.Point(10, 55)
        Me.ActionButton31.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton31.Name = "bb31"
        Me.ActionButton31.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton31.TabIndex = 653
        Me.ActionButton31.Text = "31"
        Me.ActionButton31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton31.UseVisualStyleBackColor = True
        '
        'ActionButton30
        '
        Me.ActionButton30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton30.Image = CType(resources.GetObject("bb30.Image"), System.Drawing.Image)
        Me.ActionButton30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton30.Location = New System.Drawing.Point(46, 55)
        Me.ActionButton30.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton30.Name = "bb30"
        Me.ActionButton30.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton30.TabIndex = 652
        Me.ActionButton30.Text = "30"
        Me.ActionButton30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton30.UseVisualStyleBackColor = True
        '
        'ActionButton16
        '
        Me.ActionButton16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.ActionButton16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton16.Location = New System.Drawing.Point(550, 55)
        Me.ActionButton16.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton16.Name = "bb16"
        Me.ActionButton16.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton16.TabIndex = 638
        Me.ActionButton16.Text = "16"
        Me.ActionButton16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton16.UseVisualStyleBackColor = True
        '
        'ActionButton17
        '
        Me.ActionButton17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.ActionButton17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton17.Location = New System.Drawing.Point(514, 55)
        Me.ActionButton17.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton17.Name = "bb17"
        Me.ActionButton17.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton17.TabIndex = 639
        Me.ActionButton17.Text = "17"
        Me.ActionButton17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton17.UseVisualStyleBackColor = True
        '
        'ActionButton18
        '
        Me.ActionButton18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.ActionButton18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton18.Location = New System.Drawing.Point(478, 55)
        Me.ActionButton18.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton18.Name = "bb18"
        Me.ActionButton18.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton18.TabIndex = 640
        Me.ActionButton18.Text = "18"
        Me.ActionButton18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton18.UseVisualStyleBackColor = True
        '
        'ActionButton19
        '
        Me.ActionButton19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.ActionButton19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton19.Location = New System.Drawing.Point(442, 55)
        Me.ActionButton19.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton19.Name = "bb19"
        Me.ActionButton19.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton19.TabIndex = 641
        Me.ActionButton19.Text = "19"
        Me.ActionButton19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton19.UseVisualStyleBackColor = True
        '
        'ActionButton20
        '
        Me.ActionButton20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.ActionButton20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton20.Location = New System.Drawing.Point(406, 55)
        Me.ActionButton20.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton20.Name = "bb20"
        Me.ActionButton20.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton20.TabIndex = 642
        Me.ActionButton20.Text = "20"
        Me.ActionButton20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton20.UseVisualStyleBackColor = True
        '
        'ActionButton21
        '
        Me.ActionButton21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.ActionButton21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton21.Location = New System.Drawing.Point(370, 55)
        Me.ActionButton21.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton21.Name = "bb21"
        Me.ActionButton21.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton21.TabIndex = 643
        Me.ActionButton21.Text = "21"
        Me.ActionButton21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton21.UseVisualStyleBackColor = True
        '
        'ActionButton23
        '
        Me.ActionButton23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.ActionButton23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton23.Location = New System.Drawing.Point(298, 55)
        Me.ActionButton23.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton23.Name = "bb23"
        Me.ActionButton23.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton23.TabIndex = 645
        Me.ActionButton23.Text = "23"
        Me.ActionButton23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton23.UseVisualStyleBackColor = True
        '
        'ActionButton22
        '
        Me.ActionButton22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.ActionButton22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton22.Location = New System.Drawing.Point(334, 55)
        Me.ActionButton22.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton22.Name = "bb22"
        Me.ActionButton22.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton22.TabIndex = 644
        Me.ActionButton22.Text = "22"
        Me.ActionButton22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton22.UseVisualStyleBackColor = True
        '
        'ActionButton8
        '
        Me.ActionButton8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        Me.ActionButton8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton8.Location = New System.Drawing.Point(262, 19)
        Me.ActionButton8.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton8.Name = "bb8"
        Me.ActionButton8.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton8.TabIndex = 630
        Me.ActionButton8.Text = "8"
        Me.ActionButton8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton8.UseVisualStyleBackColor = True
        '
        'ActionButton9
        '
        Me.ActionButton9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        Me.ActionButton9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton9.Location = New System.Drawing.Point(226, 19)
        Me.ActionButton9.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton9.Name = "bb9"
        Me.ActionButton9.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton9.TabIndex = 631
        Me.ActionButton9.Text = "9"
        Me.ActionButton9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton9.UseVisualStyleBackColor = True
        '
        'ActionButton10
        '
        Me.ActionButton10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.ActionButton10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton10.Location = New System.Drawing.Point(190, 19)
        Me.ActionButton10.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton10.Name = "bb10"
        Me.ActionButton10.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton10.TabIndex = 632
        Me.ActionButton10.Text = "10"
        Me.ActionButton10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton10.UseVisualStyleBackColor = True
        '
        'ActionButton11
        '
        Me.ActionButton11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        Me.ActionButton11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton11.Location = New System.Drawing.Point(154, 19)
        Me.ActionButton11.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton11.Name = "bb11"
        Me.ActionButton11.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton11.TabIndex = 633
        Me.ActionButton11.Text = "11"
        Me.ActionButton11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton11.UseVisualStyleBackColor = True
        '
        'ActionButton12
        '
        Me.ActionButton12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        Me.ActionButton12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton12.Location = New System.Drawing.Point(118, 19)
        Me.ActionButton12.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton12.Name = "bb12"
        Me.ActionButton12.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton12.TabIndex = 634
        Me.ActionButton12.Text = "12"
        Me.ActionButton12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton12.UseVisualStyleBackColor = True
        '
        'ActionButton13
        '
        Me.ActionButton13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        Me.ActionButton13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton13.Location = New System.Drawing.Point(82, 19)
        Me.ActionButton13.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton13.Name = "bb13"
        Me.ActionButton13.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton13.TabIndex = 635
        Me.ActionButton13.Text = "13"
        Me.ActionButton13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton13.UseVisualStyleBackColor = True
        '
        'ActionButton15
        '
        Me.ActionButton15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.ActionButton15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton15.Location = New System.Drawing.Point(10, 19)
        Me.ActionButton15.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton15.Name = "bb15"
        Me.ActionButton15.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton15.TabIndex = 637
        Me.ActionButton15.Text = "15"
        Me.ActionButton15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton15.UseVisualStyleBackColor = True
        '
        'ActionButton14
        '
        Me.ActionButton14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
        Me.ActionButton14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton14.Location = New System.Drawing.Point(46, 19)
        Me.ActionButton14.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton14.Name = "bb14"
        Me.ActionButton14.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton14.TabIndex = 636
        Me.ActionButton14.Text = "14"
        Me.ActionButton14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton14.UseVisualStyleBackColor = True
        '
        'ActionButton0
        '
        Me.ActionButton0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.ActionButton0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton0.Location = New System.Drawing.Point(550, 19)
        Me.ActionButton0.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton0.Name = "bb0"
        Me.ActionButton0.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton0.TabIndex = 622
        Me.ActionButton0.Text = "0"
        Me.ActionButton0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton0.UseVisualStyleBackColor = True
        '
        'ActionButton1
        '
        Me.ActionButton1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        Me.ActionButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton1.Location = New System.Drawing.Point(514, 19)
        Me.ActionButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton1.Name = "bb1"
        Me.ActionButton1.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton1.TabIndex = 623
        Me.ActionButton1.Text = "1"
        Me.ActionButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton1.UseVisualStyleBackColor = True
        '
        'ActionButton2
        '
        Me.ActionButton2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.ActionButton2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton2.Location = New System.Drawing.Point(478, 19)
        Me.ActionButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton2.Name = "bb2"
        Me.ActionButton2.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton2.TabIndex = 624
        Me.ActionButton2.Text = "2"
        Me.ActionButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton2.UseVisualStyleBackColor = True
        '
        'ActionButton3
        '
        Me.ActionButton3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        Me.ActionButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton3.Location = New System.Drawing.Point(442, 19)
        Me.ActionButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton3.Name = "bb3"
        Me.ActionButton3.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton3.TabIndex = 625
        Me.ActionButton3.Text = "3"
        Me.ActionButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton3.UseVisualStyleBackColor = True
        '
        'ActionButton4
        '
        Me.ActionButton4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.ActionButton4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton4.Location = New System.Drawing.Point(406, 19)
        Me.ActionButton4.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton4.Name = "bb4"
        Me.ActionButton4.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton4.TabIndex = 626
        Me.ActionButton4.Text = "4"
        Me.ActionButton4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton4.UseVisualStyleBackColor = True
        '
        'ActionButton5
        '
        Me.ActionButton5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        Me.ActionButton5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton5.Location = New System.Drawing.Point(370, 19)
        Me.ActionButton5.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton5.Name = "bb5"
        Me.ActionButton5.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton5.TabIndex = 627
        Me.ActionButton5.Text = "5"
        Me.ActionButton5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton5.UseVisualStyleBackColor = True
        '
        'ActionButton7
        '
        Me.ActionButton7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.ActionButton7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton7.Location = New System.Drawing.Point(298, 19)
        Me.ActionButton7.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton7.Name = "bb7"
        Me.ActionButton7.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton7.TabIndex = 629
        Me.ActionButton7.Text = "7"
        Me.ActionButton7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton7.UseVisualStyleBackColor = True
        '
        'ActionButton6
        '
        Me.ActionButton6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.ActionButton6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton6.Location = New System.Drawing.Point(334, 19)
        Me.ActionButton6.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton6.Name = "bb6"
        Me.ActionButton6.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton6.TabIndex = 628
        Me.ActionButton6.Text = "6"
        Me.ActionButton6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton6.UseVisualStyleBackColor = True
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
