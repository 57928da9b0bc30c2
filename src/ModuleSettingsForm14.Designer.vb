Partial Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    'Windows Form Designer generated code
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm14))
        Me.picModule = New System.Windows.Forms.Panel
        Me.grpDCMotor = New System.Windows.Forms.GroupBox
        Me.DCMotorLabel1 = New System.Windows.Forms.Label
        Me.DCMotorLabel2 = New System.Windows.Forms.Label
        Me.cmdMotor4 = New System.Windows.Forms.Button
        Me.cmdMotor5 = New System.Windows.Forms.Button
        Me.DCMotorLabel3 = New System.Windows.Forms.Label
        Me.DCMotorLabel4 = New System.Windows.Forms.Label
        Me.cmdMotor6 = New System.Windows.Forms.Button
        Me.cmdMotor7 = New System.Windows.Forms.Button
        Me.grpStepMotor = New System.Windows.Forms.GroupBox
        Me.StepMotorLabel1 = New System.Windows.Forms.Label
        Me.StepMotorLabel2 = New System.Windows.Forms.Label
        Me.cmdMotor1 = New System.Windows.Forms.Button
        Me.cmdMotor0 = New System.Windows.Forms.Button
        Me.StepMotorLabel3 = New System.Windows.Forms.Label
        Me.StepMotorLabel4 = New System.Windows.Forms.Label
        Me.cmdMotor3 = New System.Windows.Forms.Button
        Me.cmdMotor2 = New System.Windows.Forms.Button
        Me.cmdMoreInfo = New System.Windows.Forms.Button
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabCFS = New System.Windows.Forms.TabPage
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.lblsec = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.lblTimeoutCFS = New System.Windows.Forms.Label
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.TabPODO = New System.Windows.Forms.TabPage
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.TabType = New System.Windows.Forms.TabPage
        Me.optSelection3 = New System.Windows.Forms.RadioButton
        Me.optSelection2 = New System.Windows.Forms.RadioButton
        Me.optSelection1 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateChannel = New System.Windows.Forms.Button
        Me.cmdRestoreChannel = New System.Windows.Forms.Button
        Me.DIGroup = New System.Windows.Forms.GroupBox
        Me.lbl003 = New System.Windows.Forms.Label
        Me.DILabel2 = New System.Windows.Forms.Label
        Me.DILabel3 = New System.Windows.Forms.Label
        Me.DIPicture2 = New System.Windows.Forms.PictureBox
        Me.DIPicture3 = New System.Windows.Forms.PictureBox
        Me.lbl004 = New System.Windows.Forms.Label
        Me.lbl001 = New System.Windows.Forms.Label
        Me.DILabel0 = New System.Windows.Forms.Label
        Me.DILabel1 = New System.Windows.Forms.Label
        Me.DIPicture0 = New System.Windows.Forms.PictureBox
        Me.DIPicture1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.lbl002 = New System.Windows.Forms.Label
        Me.DOGroup = New System.Windows.Forms.GroupBox
        Me.lbl017 = New System.Windows.Forms.Label
        Me.lbl018 = New System.Windows.Forms.Label
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.lblHexDO = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.txtDataBit = New System.Windows.Forms.TextBox
        Me.lblDataBit = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.lblCSEnable = New System.Windows.Forms.Label
        Me.txtCSEnable = New System.Windows.Forms.TextBox
        Me.txtCSFlag = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.lblProtocol = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.lblStopBit = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.lblParity = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.lblDec = New System.Windows.Forms.Label
        Me.lblCSFlag = New System.Windows.Forms.Label
        Me.lblHex = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblStation = New System.Windows.Forms.Label
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.Image28 = New System.Windows.Forms.ImageList(Me.components)
        Me.picModule.SuspendLayout()
        Me.grpDCMotor.SuspendLayout()
        Me.grpStepMotor.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabCFS.SuspendLayout()
        Me.TabPODO.SuspendLayout()
        Me.TabType.SuspendLayout()
        Me.DIGroup.SuspendLayout()
        CType(Me.DIPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DIPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DIPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DIPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DOGroup.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.grpDCMotor)
        Me.picModule.Controls.Add(Me.grpStepMotor)
        Me.picModule.Controls.Add(Me.cmdMoreInfo)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.DIGroup)
        Me.picModule.Controls.Add(Me.DOGroup)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 585)
        Me.picModule.TabIndex = 3
        '
        'grpDCMotor
        '
        Me.grpDCMotor.Controls.Add(Me.DCMotorLabel1)
        Me.grpDCMotor.Controls.Add(Me.DCMotorLabel2)
        Me.grpDCMotor.Controls.Add(Me.cmdMotor4)
        Me.grpDCMotor.Controls.Add(Me.cmdMotor5)
        Me.grpDCMotor.Controls.Add(Me.DCMotorLabel3)
        Me.grpDCMotor.Controls.Add(Me.DCMotorLabel4)
        Me.grpDCMotor.Controls.Add(Me.cmdMotor6)
        Me.grpDCMotor.Controls.Add(Me.cmdMotor7)
        Me.grpDCMotor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDCMotor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDCMotor.Location = New System.Drawing.Point(217, 388)
        Me.grpDCMotor.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDCMotor.Name = "grpDCMotor"
        Me.grpDCMotor.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDCMotor.Size = New System.Drawing.Size(198, 74)
        Me.grpDCMotor.TabIndex = 72
        Me.grpDCMotor.TabStop = False
        Me.grpDCMotor.Text = " DC Motor Remote Control "
        '
        'DCMotorLabel1
        '
        Me.DCMotorLabel1.AutoSize = True
        Me.DCMotorLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DCMotorLabel1.Location = New System.Drawing.Point(140, 57)
        Me.DCMotorLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DCMotorLabel1.Name = "lbl069"
        Me.DCMotorLabel1.Size = New System.Drawing.Size(37, 13)
        Me.DCMotorLabel1.TabIndex = 105
        Me.DCMotorLabel1.Text = "00069"
        Me.ToolTip1.SetToolTip(Me.DCMotorLabel1, "Modbus address")
        '
        'DCMotorLabel2
        '
        Me.DCMotorLabel2.AutoSize = True
        Me.DCMotorLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DCMotorLabel2.Location = New System.Drawing.Point(100, 57)
        Me.DCMotorLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DCMotorLabel2.Name = "lbl070"
        Me.DCMotorLabel2.Size = New System.Drawing.Size(37, 13)
        Me.DCMotorLabel2.TabIndex = 104
        Me.DCMotorLabel2.Text = "00070"
        Me.ToolTip1.SetToolTip(Me.DCMotorLabel2, "Modbus address")
        '
        'cmdMotor4
        '
        Me.cmdMotor4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor4.Image = CType(resources.GetObject("cmdMotor4.Image"), System.Drawing.Image)
        Me.cmdMotor4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor4.Location = New System.Drawing.Point(138, 19)
        Me.cmdMotor4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor4.Name = "cmdMotor4"
        Me.cmdMotor4.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor4.TabIndex = 103
        Me.cmdMotor4.Text = "Ch 1"
        Me.cmdMotor4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor4.UseVisualStyleBackColor = True
        '
        'cmdMotor5
        '
        Me.cmdMotor5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor5.Image = CType(resources.GetObject("cmdMotor5.Image"), System.Drawing.Image)
        Me.cmdMotor5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor5.Location = New System.Drawing.Point(99, 19)
        Me.cmdMotor5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor5.Name = "cmdMotor5"
        Me.cmdMotor5.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor5.TabIndex = 102
        Me.cmdMotor5.Text = "Ch 2"
        Me.cmdMotor5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor5.UseVisualStyleBackColor = True
        '
        'DCMotorLabel3
        '
        Me.DCMotorLabel3.AutoSize = True
        Me.DCMotorLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DCMotorLabel3.Location = New System.Drawing.Point(62, 57)
        Me.DCMotorLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DCMotorLabel3.Name = "lbl071"
        Me.DCMotorLabel3.Size = New System.Drawing.Size(37, 13)
        Me.DCMotorLabel3.TabIndex = 101
        Me.DCMotorLabel3.Text = "00071"
        Me.ToolTip1.SetToolTip(Me.DCMotorLabel3, "Modbus address")
        '
        'DCMotorLabel4
        '
        Me.DCMotorLabel4.AutoSize = True
        Me.DCMotorLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DCMotorLabel4.Location = New System.Drawing.Point(22, 57)
        Me.DCMotorLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DCMotorLabel4.Name = "lbl072"
        Me.DCMotorLabel4.Size = New System.Drawing.Size(37, 13)
        Me.DCMotorLabel4.TabIndex = 100
        Me.DCMotorLabel4.Text = "00072"
        Me.ToolTip1.SetToolTip(Me.DCMotorLabel4, "Modbus address")
        '
        'cmdMotor6
        '
        Me.cmdMotor6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor6.Image = CType(resources.GetObject("cmdMotor6.Image"), System.Drawing.Image)
        Me.cmdMotor6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor6.Location = New System.Drawing.Point(60, 19)
        Me.cmdMotor6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor6.Name = "cmdMotor6"
        Me.cmdMotor6.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor6.TabIndex = 39
        Me.cmdMotor6.Text = "Ch 3"
        Me.cmdMotor6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor6.UseVisualStyleBackColor = True
        '
        'cmdMotor7
        '
        Me.cmdMotor7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor7.Image = CType(resources.GetObject("cmdMotor7.Image"), System.Drawing.Image)
        Me.cmdMotor7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor7.Location = New System.Drawing.Point(21, 19)
        Me.cmdMotor7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor7.Name = "cmdMotor7"
        Me.cmdMotor7.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor7.TabIndex = 38
        Me.cmdMotor7.Text = "Ch 4"
        Me.cmdMotor7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor7.UseVisualStyleBackColor = True
        '
        'grpStepMotor
        '
        Me.grpStepMotor.Controls.Add(Me.StepMotorLabel1)
        Me.grpStepMotor.Controls.Add(Me.StepMotorLabel2)
        Me.grpStepMotor.Controls.Add(Me.cmdMotor1)
        Me.grpStepMotor.Controls.Add(Me.cmdMotor0)
        Me.grpStepMotor.Controls.Add(Me.StepMotorLabel3)
        Me.grpStepMotor.Controls.Add(Me.StepMotorLabel4)
        Me.grpStepMotor.Controls.Add(Me.cmdMotor3)
        Me.grpStepMotor.Controls.Add(Me.cmdMotor2)
        Me.grpStepMotor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStepMotor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpStepMotor.Location = New System.Drawing.Point(12, 388)
        Me.grpStepMotor.Margin = New System.Windows.Forms.Padding(2)
        Me.grpStepMotor.Name = "grpStepMotor"
        Me.grpStepMotor.Padding = New System.Windows.Forms.Padding(2)
        Me.grpStepMotor.Size = New System.Drawing.Size(198, 74)
        Me.grpStepMotor.TabIndex = 71
        Me.grpStepMotor.TabStop = False
        Me.grpStepMotor.Text = " Step Motor Remote Control "
        '
        'StepMotorLabel1
        '
        Me.StepMotorLabel1.AutoSize = True
        Me.StepMotorLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.StepMotorLabel1.Location = New System.Drawing.Point(145, 57)
        Me.StepMotorLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StepMotorLabel1.Name = "lbl065"
        Me.StepMotorLabel1.Size = New System.Drawing.Size(37, 13)
        Me.StepMotorLabel1.TabIndex = 105
        Me.StepMotorLabel1.Text = "00065"
        Me.ToolTip1.SetToolTip(Me.StepMotorLabel1, "Modbus address")
        '
        'StepMotorLabel2
        '
        Me.StepMotorLabel2.AutoSize = True
        Me.StepMotorLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.StepMotorLabel2.Location = New System.Drawing.Point(105, 57)
        Me.StepMotorLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StepMotorLabel2.Name = "lbl066"
        Me.StepMotorLabel2.Size = New System.Drawing.Size(37, 13)
        Me.StepMotorLabel2.TabIndex = 104
        Me.StepMotorLabel2.Text = "00066"
        Me.ToolTip1.SetToolTip(Me.StepMotorLabel2, "Modbus address")
        '
        'cmdMotor1
        '
        Me.cmdMotor1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor1.Image = CType(resources.GetObject("cmdMotor1.Image"), System.Drawing.Image)
        Me.cmdMotor1.Location = New System.Drawing.Point(104, 19)
        Me.cmdMotor1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor1.Name = "cmdMotor1"
        Me.cmdMotor1.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor1.TabIndex = 103
        Me.cmdMotor1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor1.UseVisualStyleBackColor = True
        '
        'cmdMotor0
        '
        Me.cmdMotor0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor0.Image = CType(resources.GetObject("cmdMotor0.Image"), System.Drawing.Image)
        Me.cmdMotor0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor0.Location = New System.Drawing.Point(143, 19)
        Me.cmdMotor0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor0.Name = "cmdMotor0"
        Me.cmdMotor0.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor0.TabIndex = 102
        Me.cmdMotor0.Text = "Ch 1"
        Me.cmdMotor0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor0.UseVisualStyleBackColor = True
        '
        'StepMotorLabel3
        '
        Me.StepMotorLabel3.AutoSize = True
        Me.StepMotorLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.StepMotorLabel3.Location = New System.Drawing.Point(62, 57)
        Me.StepMotorLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StepMotorLabel3.Name = "lbl067"
        Me.StepMotorLabel3.Size = New System.Drawing.Size(37, 13)
        Me.StepMotorLabel3.TabIndex = 101
        Me.StepMotorLabel3.Text = "00067"
        Me.ToolTip1.SetToolTip(Me.StepMotorLabel3, "Modbus address")
        '
        'StepMotorLabel4
        '
        Me.StepMotorLabel4.AutoSize = True
        Me.StepMotorLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.StepMotorLabel4.Location = New System.Drawing.Point(22, 57)
        Me.StepMotorLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.StepMotorLabel4.Name = "lbl068"
        Me.StepMotorLabel4.Size = New System.Drawing.Size(37, 13)
        Me.StepMotorLabel4.TabIndex = 100
        Me.StepMotorLabel4.Text = "00068"
        Me.ToolTip1.SetToolTip(Me.StepMotorLabel4, "Modbus address")
        '
        'cmdMotor3
        '
        Me.cmdMotor3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor3.Image = CType(resources.GetObject("cmdMotor3.Image"), System.Drawing.Image)
        Me.cmdMotor3.Location = New System.Drawing.Point(21, 19)
        Me.cmdMotor3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor3.Name = "cmdMotor3"
        Me.cmdMotor3.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor3.TabIndex = 39
        Me.cmdMotor3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor3.UseVisualStyleBackColor = True
        '
        'cmdMotor2
        '
        Me.cmdMotor2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMotor2.Image = CType(resources.GetObject("cmdMotor2.Image"), System.Drawing.Image)
        Me.cmdMotor2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdMotor2.Location = New System.Drawing.Point(60, 19)
        Me.cmdMotor2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMotor2.Name = "cmdMotor2"
        Me.cmdMotor2.Size = New System.Drawing.Size(40, 37)
        Me.cmdMotor2.TabIndex = 38
        Me.cmdMotor2.Text = "Ch 2"
        Me.cmdMotor2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdMotor2.UseVisualStyleBackColor = True
        '
        'cmdMoreInfo
        '
        Me.cmdMoreInfo.Image = CType(resources.GetObject("cmdMoreInfo.Image"), System.Drawing.Image)
        Me.cmdMoreInfo.Location = New System.Drawing.Point(492, 329)
        Me.cmdMoreInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMoreInfo.Name = "cmdMoreInfo"
        Me.cmdMoreInfo.Size = New System.Drawing.Size(31, 31)
        Me.cmdMoreInfo.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.cmdMoreInfo, "More information")
        Me.cmdMoreInfo.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPODO)
        Me.SSTabModule.Controls.Add(Me.TabType)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(304, 290)
        Me.SSTabModule.TabIndex = 69
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.lblsec)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(296, 263)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(167, 190)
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
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(70, 190)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 15
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(214, 141)
        Me.lblsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(27, 15)
        Me.lblsec.TabIndex = 54
        Me.lblsec.Text = "sec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(158, 138)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 7
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 6553.5")
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(48, 141)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeoutCFS.TabIndex = 52
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(147, 56)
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
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(108, 56)
        Me.cmdCommFailSafe1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe1.Name = "cmdCommFailSafe1"
        Me.cmdCommFailSafe1.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe1.TabIndex = 1
        Me.cmdCommFailSafe1.Tag = "0"
        Me.cmdCommFailSafe1.Text = "DO 1"
        Me.cmdCommFailSafe1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe1.UseVisualStyleBackColor = True
        '
        'TabPODO
        '
        Me.TabPODO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPODO.Controls.Add(Me.cmdUpdatePODO)
        Me.TabPODO.Controls.Add(Me.cmdRestorePODO)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.TabPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.TabPODO.Location = New System.Drawing.Point(4, 23)
        Me.TabPODO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Name = "TabPODO"
        Me.TabPODO.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPODO.Size = New System.Drawing.Size(296, 263)
        Me.TabPODO.TabIndex = 1
        Me.TabPODO.Text = "Power On Digital Output"
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(167, 175)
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
        Me.cmdRestorePODO.Location = New System.Drawing.Point(70, 175)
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
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(147, 56)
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
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(108, 56)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 1
        Me.cmdPowerOnDO1.Tag = "0"
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'TabType
        '
        Me.TabType.BackColor = System.Drawing.SystemColors.Control
        Me.TabType.Controls.Add(Me.optSelection3)
        Me.TabType.Controls.Add(Me.optSelection2)
        Me.TabType.Controls.Add(Me.optSelection1)
        Me.TabType.Controls.Add(Me.cmdUpdateChannel)
        Me.TabType.Controls.Add(Me.cmdRestoreChannel)
        Me.TabType.Location = New System.Drawing.Point(4, 23)
        Me.TabType.Name = "TabType"
        Me.TabType.Size = New System.Drawing.Size(296, 263)
        Me.TabType.TabIndex = 2
        Me.TabType.Text = "Motor Type"
        '
        'optSelection3
        '
        Me.optSelection3.AutoSize = True
        Me.optSelection3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optSelection3.Location = New System.Drawing.Point(22, 111)
        Me.optSelection3.Name = "optSelection3"
        Me.optSelection3.Size = New System.Drawing.Size(259, 19)
        Me.optSelection3.TabIndex = 20
        Me.optSelection3.TabStop = True
        Me.optSelection3.Text = "1 Channel Step Motor, 2 Channel DC Motor"
        Me.optSelection3.UseVisualStyleBackColor = True
        '
        'optSelection2
        '
        Me.optSelection2.AutoSize = True
        Me.optSelection2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optSelection2.Location = New System.Drawing.Point(22, 82)
        Me.optSelection2.Name = "optSelection2"
        Me.optSelection2.Size = New System.Drawing.Size(136, 19)
        Me.optSelection2.TabIndex = 19
        Me.optSelection2.TabStop = True
        Me.optSelection2.Text = "4 Channel DC Motor"
        Me.optSelection2.UseVisualStyleBackColor = True
        '
        'optSelection1
        '
        Me.optSelection1.AutoSize = True
        Me.optSelection1.Checked = True
        Me.optSelection1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optSelection1.Location = New System.Drawing.Point(22, 53)
        Me.optSelection1.Name = "optSelection1"
        Me.optSelection1.Size = New System.Drawing.Size(143, 19)
        Me.optSelection1.TabIndex = 18
        Me.optSelection1.TabStop = True
        Me.optSelection1.Text = "2 Channel Step Motor"
        Me.optSelection1.UseVisualStyleBackColor = True
        '
        'cmdUpdateChannel
        '
        Me.cmdUpdateChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateChannel.Location = New System.Drawing.Point(167, 185)
        Me.cmdUpdateChannel.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateChannel.Name = "cmdUpdateChannel"
        Me.cmdUpdateChannel.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateChannel.TabIndex = 17
        Me.cmdUpdateChannel.Text = "Update"
        Me.cmdUpdateChannel.UseVisualStyleBackColor = True
        '
        'cmdRestoreChannel
        '
        Me.cmdRestoreChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreChannel.Location = New System.Drawing.Point(70, 185)
        Me.cmdRestoreChannel.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreChannel.Name = "cmdRestoreChannel"
        Me.cmdRestoreChannel.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreChannel.TabIndex = 16
        Me.cmdRestoreChannel.Text = "Restore"
        Me.cmdRestoreChannel.UseVisualStyleBackColor = True
        '
        'DIGroup
        '
        Me.DIGroup.Controls.Add(Me.lbl003)
        Me.DIGroup.Controls.Add(Me.DILabel2)
        Me.DIGroup.Controls.Add(Me.DILabel3)
        Me.DIGroup.Controls.Add(Me.DIPicture2)
        Me.DIGroup.Controls.Add(Me.DIPicture3)
        Me.DIGroup.Controls.Add(Me.lbl004)
        Me.DIGroup.Controls.Add(Me.lbl001)
        Me.DIGroup.Controls.Add(Me.DILabel0)
        Me.DIGroup.Controls.Add(Me.DILabel1)
        Me.DIGroup.Controls.Add(Me.DIPicture0)
        Me.DIGroup.Controls.Add(Me.DIPicture1)
        Me.DIGroup.Controls.Add(Me.txtDI)
        Me.DIGroup.Controls.Add(Me.lblHexDI)
        Me.DIGroup.Controls.Add(Me.lbl002)
        Me.DIGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DIGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DIGroup.Location = New System.Drawing.Point(217, 308)
        Me.DIGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DIGroup.Name = "grpDI"
        Me.DIGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DIGroup.Size = New System.Drawing.Size(263, 74)
        Me.DIGroup.TabIndex = 68
        Me.DIGroup.TabStop = False
        Me.DIGroup.Text = " Digital Input "
        '
        'lbl003
        '
        Me.lbl003.AutoSize = True
        Me.lbl003.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl003.Location = New System.Drawing.Point(62, 57)
        Me.lbl003.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl003.Name = "lbl003"
        Me.lbl003.Size = New System.Drawing.Size(37, 13)
        Me.lbl003.TabIndex = 105
        Me.lbl003.Text = "00003"
        Me.ToolTip1.SetToolTip(Me.lbl003, "Modbus address")
        '
        'DILabel2
        '
        Me.DILabel2.AutoSize = True
        Me.DILabel2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DILabel2.Location = New System.Drawing.Point(67, 39)
        Me.DILabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DILabel2.Name = "lblDI2"
        Me.DILabel2.Size = New System.Drawing.Size(23, 12)
        Me.DILabel2.TabIndex = 103
        Me.DILabel2.Text = "DI 2"
        '
        'DILabel3
        '
        Me.DILabel3.AutoSize = True
        Me.DILabel3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DILabel3.Location = New System.Drawing.Point(28, 39)
        Me.DILabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DILabel3.Name = "lblDI3"
        Me.DILabel3.Size = New System.Drawing.Size(23, 12)
        Me.DILabel3.TabIndex = 102
        Me.DILabel3.Text = "DI 3"
        '
        'DIPicture2
        '
        Me.DIPicture2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.DIPicture2.Location = New System.Drawing.Point(60, 19)
        Me.DIPicture2.Name = "picDI2"
        Me.DIPicture2.Size = New System.Drawing.Size(38, 35)
        Me.DIPicture2.TabIndex = 101
        Me.DIPicture2.TabStop = False
        '
        'DIPicture3
        '
        Me.DIPicture3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.DIPicture3.Location = New System.Drawing.Point(21, 19)
        Me.DIPicture3.Name = "picDI3"
        Me.DIPicture3.Size = New System.Drawing.Size(38, 35)
        Me.DIPicture3.TabIndex = 100
        Me.DIPicture3.TabStop = False
        '
        'lbl004
        '
        Me.lbl004.AutoSize = True
        Me.lbl004.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl004.Location = New System.Drawing.Point(22, 57)
        Me.lbl004.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl004.Name = "lbl004"
        Me.lbl004.Size = New System.Drawing.Size(37, 13)
        Me.lbl004.TabIndex = 104
        Me.lbl004.Text = "00004"
        Me.ToolTip1.SetToolTip(Me.lbl004, "Modbus address")
        '
        'lbl001
        '
        Me.lbl001.AutoSize = True
        Me.lbl001.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl001.Location = New System.Drawing.Point(140, 57)
        Me.lbl001.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl001.Name = "lbl001"
        Me.lbl001.Size = New System.Drawing.Size(37, 13)
        Me.lbl001.TabIndex = 99
        Me.lbl001.Text = "00001"
        Me.ToolTip1.SetToolTip(Me.lbl001, "Modbus address")
        '
        'DILabel0
        '
        Me.DILabel0.AutoSize = True
        Me.DILabel0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DILabel0.Location = New System.Drawing.Point(145, 39)
        Me.DILabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DILabel0.Name = "lblDI0"
        Me.DILabel0.Size = New System.Drawing.Size(23, 12)
        Me.DILabel0.TabIndex = 97
        Me.DILabel0.Text = "DI 0"
        '
        'DILabel1
        '
        Me.DILabel1.AutoSize = True
        Me.DILabel1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DILabel1.Location = New System.Drawing.Point(106, 39)
        Me.DILabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DILabel1.Name = "lblDI1"
        Me.DILabel1.Size = New System.Drawing.Size(23, 12)
        Me.DILabel1.TabIndex = 96
        Me.DILabel1.Text = "DI 1"
        '
        'DIPicture0
        '
        Me.DIPicture0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.DIPicture0.Location = New System.Drawing.Point(138, 19)
        Me.DIPicture0.Name = "picDI0"
        Me.DIPicture0.Size = New System.Drawing.Size(38, 35)
        Me.DIPicture0.TabIndex = 51
        Me.DIPicture0.TabStop = False
        '
        'DIPicture1
        '
        Me.DIPicture1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.DIPicture1.Location = New System.Drawing.Point(99, 19)
        Me.DIPicture1.Name = "picDI1"
        Me.DIPicture1.Size = New System.Drawing.Size(38, 35)
        Me.DIPicture1.TabIndex = 50
        Me.DIPicture1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(195, 34)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(50, 21)
        Me.txtDI.TabIndex = 49
        '
        'lblHexDI
        '
        Me.lblHexDI.AutoSize = True
        Me.lblHexDI.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDI.Location = New System.Drawing.Point(192, 16)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(42, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "(Hex)"
        '
        'lbl002
        '
        Me.lbl002.AutoSize = True
        Me.lbl002.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl002.Location = New System.Drawing.Point(100, 57)
        Me.lbl002.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl002.Name = "lbl002"
        Me.lbl002.Size = New System.Drawing.Size(37, 13)
        Me.lbl002.TabIndex = 98
        Me.lbl002.Text = "00002"
        Me.ToolTip1.SetToolTip(Me.lbl002, "Modbus address")
        '
        'DOGroup
        '
        Me.DOGroup.Controls.Add(Me.lbl017)
        Me.DOGroup.Controls.Add(Me.lbl018)
        Me.DOGroup.Controls.Add(Me.txtDO)
        Me.DOGroup.Controls.Add(Me.lblHexDO)
        Me.DOGroup.Controls.Add(Me.cmdDO0)
        Me.DOGroup.Controls.Add(Me.cmdDO1)
        Me.DOGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DOGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DOGroup.Location = New System.Drawing.Point(12, 308)
        Me.DOGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DOGroup.Name = "grpDO"
        Me.DOGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DOGroup.Size = New System.Drawing.Size(198, 74)
        Me.DOGroup.TabIndex = 67
        Me.DOGroup.TabStop = False
        Me.DOGroup.Text = " Digital Output "
        '
        'lbl017
        '
        Me.lbl017.AutoSize = True
        Me.lbl017.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl017.Location = New System.Drawing.Point(62, 57)
        Me.lbl017.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl017.Name = "lbl017"
        Me.lbl017.Size = New System.Drawing.Size(37, 13)
        Me.lbl017.TabIndex = 101
        Me.lbl017.Text = "00017"
        Me.ToolTip1.SetToolTip(Me.lbl017, "Modbus address")
        '
        'lbl018
        '
        Me.lbl018.AutoSize = True
        Me.lbl018.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl018.Location = New System.Drawing.Point(22, 57)
        Me.lbl018.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl018.Name = "lbl018"
        Me.lbl018.Size = New System.Drawing.Size(37, 13)
        Me.lbl018.TabIndex = 100
        Me.lbl018.Text = "00018"
        Me.ToolTip1.SetToolTip(Me.lbl018, "Modbus address")
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(121, 34)
        Me.txtDO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDO.Name = "txtDO"
        Me.txtDO.ReadOnly = True
        Me.txtDO.Size = New System.Drawing.Size(50, 21)
        Me.txtDO.TabIndex = 49
        '
        'lblHexDO
        '
        Me.lblHexDO.AutoSize = True
        Me.lblHexDO.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDO.Location = New System.Drawing.Point(118, 16)
        Me.lblHexDO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDO.Name = "lblHexDO"
        Me.lblHexDO.Size = New System.Drawing.Size(42, 15)
        Me.lblHexDO.TabIndex = 48
        Me.lblHexDO.Text = "(Hex)"
        '
        'cmdDO0
        '
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(60, 19)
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
        Me.cmdDO1.Location = New System.Drawing.Point(21, 19)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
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
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.lblCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSFlag)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.lblFirmware)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.lblProtocol)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.lblStopBit)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.lblParity)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.lblDec)
        Me.grpARModules.Controls.Add(Me.lblCSFlag)
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(235, 290)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 3084 Modbus "
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(88, 103)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(16, 106)
        Me.lblDataBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(71, 15)
        Me.lblDataBit.TabIndex = 38
        Me.lblDataBit.Text = "Data Bit :"
        Me.lblDataBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblCSEnable
        '
        Me.lblCSEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSEnable.Location = New System.Drawing.Point(9, 260)
        Me.lblCSEnable.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSEnable.Name = "lblCSEnable"
        Me.lblCSEnable.Size = New System.Drawing.Size(127, 15)
        Me.lblCSEnable.TabIndex = 34
        Me.lblCSEnable.Text = "Comm Safety Flag :"
        Me.lblCSEnable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(16, 191)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 30
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(16, 161)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 27
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(16, 132)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 25
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(16, 78)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 23
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(132, 23)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        '
        'lblCSFlag
        '
        Me.lblCSFlag.AutoSize = True
        Me.lblCSFlag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSFlag.Location = New System.Drawing.Point(26, 214)
        Me.lblCSFlag.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSFlag.Name = "lblCSFlag"
        Me.lblCSFlag.Size = New System.Drawing.Size(141, 15)
        Me.lblCSFlag.TabIndex = 19
        Me.lblCSFlag.Text = "The Last Modified Time :"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(67, 23)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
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
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(16, 50)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 15
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStation
        '
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(16, 23)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 14
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'Image28
        '
        Me.Image28.ImageStream = CType(resources.GetObject("Image28.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image28.TransparentColor = System.Drawing.Color.Transparent
        Me.Image28.Images.SetKeyName(0, "Clockwise.ico")
        Me.Image28.Images.SetKeyName(1, "Anti_Clockwise.ico")
        '
        'ModuleSettingsForm14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.Controls.Add(Me.picModule)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm3084"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.grpDCMotor.ResumeLayout(False)
        Me.grpDCMotor.PerformLayout()
        Me.grpStepMotor.ResumeLayout(False)
        Me.grpStepMotor.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.TabType.ResumeLayout(False)
        Me.TabType.PerformLayout()
        Me.DIGroup.ResumeLayout(False)
        Me.DIGroup.PerformLayout()
        CType(Me.DIPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DIPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DIPicture0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DIPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DOGroup.ResumeLayout(False)
        Me.DOGroup.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
