Partial Class AnalogIoForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AnalogIoForm))
        Me.picModule = New System.Windows.Forms.Panel
        Me.cmdAnaloInfo = New System.Windows.Forms.Button
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.AnalogInputGroup = New System.Windows.Forms.GroupBox
        Me.txtAI7 = New System.Windows.Forms.TextBox
        Me.txtAI6 = New System.Windows.Forms.TextBox
        Me.txtAI5 = New System.Windows.Forms.TextBox
        Me.txtAI4 = New System.Windows.Forms.TextBox
        Me.AnalogInputLabel7 = New System.Windows.Forms.Label
        Me.AnalogInputLabel6 = New System.Windows.Forms.Label
        Me.AnalogInputLabel5 = New System.Windows.Forms.Label
        Me.AnalogInputLabel4 = New System.Windows.Forms.Label
        Me.txtAI3 = New System.Windows.Forms.TextBox
        Me.txtAI2 = New System.Windows.Forms.TextBox
        Me.txtAI1 = New System.Windows.Forms.TextBox
        Me.txtAI0 = New System.Windows.Forms.TextBox
        Me.AnalogInputLabel3 = New System.Windows.Forms.Label
        Me.AnalogInputLabel2 = New System.Windows.Forms.Label
        Me.AnalogInputLabel1 = New System.Windows.Forms.Label
        Me.AnalogInputLabel0 = New System.Windows.Forms.Label
        Me.AnalogOutputGroup = New System.Windows.Forms.GroupBox
        Me.AnalogOutputLabel0 = New System.Windows.Forms.Label
        Me.AnalogOutputLabel1 = New System.Windows.Forms.Label
        Me.txtAQ1 = New System.Windows.Forms.TextBox
        Me.txtAQ0 = New System.Windows.Forms.TextBox
        Me.AnalogOutputButton1 = New System.Windows.Forms.Button
        Me.AnalogOutputButton0 = New System.Windows.Forms.Button
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.DigitalInputLabel6 = New System.Windows.Forms.Label
        Me.DigitalInputLabel7 = New System.Windows.Forms.Label
        Me.DigitalInputPicture6 = New System.Windows.Forms.PictureBox
        Me.DigitalInputPicture7 = New System.Windows.Forms.PictureBox
        Me.DigitalInputLabel4 = New System.Windows.Forms.Label
        Me.DigitalInputLabel5 = New System.Windows.Forms.Label
        Me.DigitalInputPicture4 = New System.Windows.Forms.PictureBox
        Me.DigitalInputPicture5 = New System.Windows.Forms.PictureBox
        Me.DigitalInputLabel2 = New System.Windows.Forms.Label
        Me.DigitalInputLabel3 = New System.Windows.Forms.Label
        Me.DigitalInputPicture2 = New System.Windows.Forms.PictureBox
        Me.DigitalInputPicture3 = New System.Windows.Forms.PictureBox
        Me.DigitalInputLabel0 = New System.Windows.Forms.Label
        Me.DigitalInputLabel1 = New System.Windows.Forms.Label
        Me.DigitalInputPicture0 = New System.Windows.Forms.PictureBox
        Me.DigitalInputPicture1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.grpDO = New System.Windows.Forms.GroupBox
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.lblHexDO = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.cmdDO2 = New System.Windows.Forms.Button
        Me.cmdDO3 = New System.Windows.Forms.Button
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabMapping = New System.Windows.Forms.TabPage
        Me.GridMapping = New System.Windows.Forms.DataGridView
        Me.TabCFS = New System.Windows.Forms.TabPage
        Me.AnalogOutputLabel0Cfs = New System.Windows.Forms.Label
        Me.AnalogOutputLabel1Cfs = New System.Windows.Forms.Label
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.lblsec = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.lblTimeoutCFS = New System.Windows.Forms.Label
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe2 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe3 = New System.Windows.Forms.Button
        Me.TabPODO = New System.Windows.Forms.TabPage
        Me.AnalogOutputLabel0Poao = New System.Windows.Forms.Label
        Me.AnalogOutputLabel1Poao = New System.Windows.Forms.Label
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.SerialNumberCaption = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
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
        Me.picModule.SuspendLayout()
        Me.AnalogInputGroup.SuspendLayout()
        Me.AnalogOutputGroup.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.DigitalInputPicture6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDO.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabMapping.SuspendLayout()
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCFS.SuspendLayout()
        Me.TabPODO.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.cmdAnaloInfo)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.AnalogInputGroup)
        Me.picModule.Controls.Add(Me.AnalogOutputGroup)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.grpDO)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(755, 585)
        Me.picModule.TabIndex = 1
        '
        'cmdAnaloInfo
        '
        Me.cmdAnaloInfo.Image = CType(resources.GetObject("cmdAnaloInfo.Image"), System.Drawing.Image)
        Me.cmdAnaloInfo.Location = New System.Drawing.Point(557, 32)
        Me.cmdAnaloInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAnaloInfo.Name = "cmdAnaloInfo"
        Me.cmdAnaloInfo.Size = New System.Drawing.Size(31, 31)
        Me.cmdAnaloInfo.TabIndex = 158
        Me.ToolTip1.SetToolTip(Me.cmdAnaloInfo, "More information")
        Me.cmdAnaloInfo.UseVisualStyleBackColor = True
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(734, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'AnalogInputGroup
        '
        Me.AnalogInputGroup.Controls.Add(Me.txtAI7)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI6)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI5)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI4)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel7)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel6)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel5)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel4)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI3)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI2)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI1)
        Me.AnalogInputGroup.Controls.Add(Me.txtAI0)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel3)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel2)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel1)
        Me.AnalogInputGroup.Controls.Add(Me.AnalogInputLabel0)
        Me.AnalogInputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AnalogInputGroup.Location = New System.Drawing.Point(12, 503)
        Me.AnalogInputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInputGroup.Name = "grpAI"
        Me.AnalogInputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.AnalogInputGroup.Size = New System.Drawing.Size(535, 73)
        Me.AnalogInputGroup.TabIndex = 63
        Me.AnalogInputGroup.TabStop = False
        Me.AnalogInputGroup.Text = " Analog Input "
        '
        'txtAI7
        '
        Me.txtAI7.Location = New System.Drawing.Point(414, 44)
        Me.txtAI7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI7.Name = "txtAI7"
        Me.txtAI7.ReadOnly = True
        Me.txtAI7.Size = New System.Drawing.Size(52, 21)
        Me.txtAI7.TabIndex = 7
        '
        'txtAI6
        '
        Me.txtAI6.Location = New System.Drawing.Point(298, 44)
        Me.txtAI6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI6.Name = "txtAI6"
        Me.txtAI6.ReadOnly = True
        Me.txtAI6.Size = New System.Drawing.Size(52, 21)
        Me.txtAI6.TabIndex = 6
        '
        'txtAI5
        '
        Me.txtAI5.Location = New System.Drawing.Point(182, 44)
        Me.txtAI5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI5.Name = "txtAI5"
        Me.txtAI5.ReadOnly = True
        Me.txtAI5.Size = New System.Drawing.Size(52, 21)
        Me.txtAI5.TabIndex = 5
        '
        'txtAI4
        '
        Me.txtAI4.Location = New System.Drawing.Point(66, 44)
        Me.txtAI4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI4.Name = "txtAI4"
        Me.txtAI4.ReadOnly = True
        Me.txtAI4.Size = New System.Drawing.Size(52, 21)
        Me.txtAI4.TabIndex = 4
        '
        'AnalogInputLabel7
        '
        Me.AnalogInputLabel7.AutoSize = True
        Me.AnalogInputLabel7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel7.Location = New System.Drawing.Point(385, 47)
        Me.AnalogInputLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel7.Name = "lblAI7"
        Me.AnalogInputLabel7.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel7.TabIndex = 206
        Me.AnalogInputLabel7.Text = "AI7"
        '
        'AnalogInputLabel6
        '
        Me.AnalogInputLabel6.AutoSize = True
        Me.AnalogInputLabel6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel6.Location = New System.Drawing.Point(269, 47)
        Me.AnalogInputLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel6.Name = "lblAI6"
        Me.AnalogInputLabel6.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel6.TabIndex = 203
        Me.AnalogInputLabel6.Text = "AI6"
        '
        'AnalogInputLabel5
        '
        Me.AnalogInputLabel5.AutoSize = True
        Me.AnalogInputLabel5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel5.Location = New System.Drawing.Point(153, 47)
        Me.AnalogInputLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel5.Name = "lblAI5"
        Me.AnalogInputLabel5.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel5.TabIndex = 200
        Me.AnalogInputLabel5.Text = "AI5"
        '
        'AnalogInputLabel4
        '
        Me.AnalogInputLabel4.AutoSize = True
        Me.AnalogInputLabel4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel4.Location = New System.Drawing.Point(37, 47)
        Me.AnalogInputLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel4.Name = "lblAI4"
        Me.AnalogInputLabel4.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel4.TabIndex = 197
        Me.AnalogInputLabel4.Text = "AI4"
        '
        'txtAI3
        '
        Me.txtAI3.Location = New System.Drawing.Point(414, 19)
        Me.txtAI3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI3.Name = "txtAI3"
        Me.txtAI3.ReadOnly = True
        Me.txtAI3.Size = New System.Drawing.Size(52, 21)
        Me.txtAI3.TabIndex = 3
        '
        'txtAI2
        '
        Me.txtAI2.Location = New System.Drawing.Point(298, 19)
        Me.txtAI2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI2.Name = "txtAI2"
        Me.txtAI2.ReadOnly = True
        Me.txtAI2.Size = New System.Drawing.Size(52, 21)
        Me.txtAI2.TabIndex = 2
        '
        'txtAI1
        '
        Me.txtAI1.Location = New System.Drawing.Point(182, 19)
        Me.txtAI1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI1.Name = "txtAI1"
        Me.txtAI1.ReadOnly = True
        Me.txtAI1.Size = New System.Drawing.Size(52, 21)
        Me.txtAI1.TabIndex = 1
        '
        'txtAI0
        '
        Me.txtAI0.Location = New System.Drawing.Point(66, 19)
        Me.txtAI0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAI0.Name = "txtAI0"
        Me.txtAI0.ReadOnly = True
        Me.txtAI0.Size = New System.Drawing.Size(52, 21)
        Me.txtAI0.TabIndex = 0
        '
        'AnalogInputLabel3
        '
        Me.AnalogInputLabel3.AutoSize = True
        Me.AnalogInputLabel3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel3.Location = New System.Drawing.Point(385, 22)
        Me.AnalogInputLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel3.Name = "lblAI3"
        Me.AnalogInputLabel3.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel3.TabIndex = 194
        Me.AnalogInputLabel3.Text = "AI3"
        '
        'AnalogInputLabel2
        '
        Me.AnalogInputLabel2.AutoSize = True
        Me.AnalogInputLabel2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel2.Location = New System.Drawing.Point(269, 22)
        Me.AnalogInputLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel2.Name = "lblAI2"
        Me.AnalogInputLabel2.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel2.TabIndex = 191
        Me.AnalogInputLabel2.Text = "AI2"
        '
        'AnalogInputLabel1
        '
        Me.AnalogInputLabel1.AutoSize = True
        Me.AnalogInputLabel1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel1.Location = New System.Drawing.Point(153, 22)
        Me.AnalogInputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel1.Name = "lblAI1"
        Me.AnalogInputLabel1.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel1.TabIndex = 188
        Me.AnalogInputLabel1.Text = "AI1"
        '
        'AnalogInputLabel0
        '
        Me.AnalogInputLabel0.AutoSize = True
        Me.AnalogInputLabel0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInputLabel0.Location = New System.Drawing.Point(37, 22)
        Me.AnalogInputLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel0.Name = "lblAI0"
        Me.AnalogInputLabel0.Size = New System.Drawing.Size(28, 14)
        Me.AnalogInputLabel0.TabIndex = 185
        Me.AnalogInputLabel0.Text = "AI0"
        '
        'AnalogOutputGroup
        '
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogOutputLabel0)
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogOutputLabel1)
        Me.AnalogOutputGroup.Controls.Add(Me.txtAQ1)
        Me.AnalogOutputGroup.Controls.Add(Me.txtAQ0)
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogOutputButton1)
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogOutputButton0)
        Me.AnalogOutputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogOutputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AnalogOutputGroup.Location = New System.Drawing.Point(12, 451)
        Me.AnalogOutputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputGroup.Name = "grpAO"
        Me.AnalogOutputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputGroup.Size = New System.Drawing.Size(535, 47)
        Me.AnalogOutputGroup.TabIndex = 62
        Me.AnalogOutputGroup.TabStop = False
        Me.AnalogOutputGroup.Text = " Analog Output "
        '
        'AnalogOutputLabel0
        '
        Me.AnalogOutputLabel0.AutoSize = True
        Me.AnalogOutputLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel0.Location = New System.Drawing.Point(40, 21)
        Me.AnalogOutputLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel0.Name = "lblAQ0"
        Me.AnalogOutputLabel0.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel0.TabIndex = 196
        Me.AnalogOutputLabel0.Text = "AQ0"
        '
        'AnalogOutputLabel1
        '
        Me.AnalogOutputLabel1.AutoSize = True
        Me.AnalogOutputLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel1.Location = New System.Drawing.Point(180, 21)
        Me.AnalogOutputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel1.Name = "lblAQ1"
        Me.AnalogOutputLabel1.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel1.TabIndex = 195
        Me.AnalogOutputLabel1.Text = "AQ1"
        '
        'txtAQ1
        '
        Me.txtAQ1.Location = New System.Drawing.Point(212, 18)
        Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1.Name = "txtAQ1"
        Me.txtAQ1.ReadOnly = True
        Me.txtAQ1.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ1.TabIndex = 1
        '
        'txtAQ0
        '
        Me.txtAQ0.Location = New System.Drawing.Point(71, 18)
        Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0.Name = "txtAQ0"
        Me.txtAQ0.ReadOnly = True
        Me.txtAQ0.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ0.TabIndex = 0
        '
        'AnalogOutputButton1
        '
        Me.AnalogOutputButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogOutputButton1.Location = New System.Drawing.Point(265, 18)
        Me.AnalogOutputButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputButton1.Name = "cmdAQ1"
        Me.AnalogOutputButton1.Size = New System.Drawing.Size(21, 21)
        Me.AnalogOutputButton1.TabIndex = 97
        Me.AnalogOutputButton1.Text = ".."
        Me.AnalogOutputButton1.UseVisualStyleBackColor = True
        '
        'AnalogOutputButton0
        '
        Me.AnalogOutputButton0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogOutputButton0.Location = New System.Drawing.Point(124, 18)
        Me.AnalogOutputButton0.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputButton0.Name = "cmdAQ0"
        Me.AnalogOutputButton0.Size = New System.Drawing.Size(21, 21)
        Me.AnalogOutputButton0.TabIndex = 96
        Me.AnalogOutputButton0.Text = ".."
        Me.AnalogOutputButton0.UseVisualStyleBackColor = True
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.DigitalInputLabel6)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel7)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture6)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture7)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel4)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel5)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture4)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture5)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel2)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel3)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture2)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture3)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel0)
        Me.grpDI.Controls.Add(Me.DigitalInputLabel1)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture0)
        Me.grpDI.Controls.Add(Me.DigitalInputPicture1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.lblHexDI)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 386)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(535, 60)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'DigitalInputLabel6
        '
        Me.DigitalInputLabel6.AutoSize = True
        Me.DigitalInputLabel6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel6.Location = New System.Drawing.Point(79, 38)
        Me.DigitalInputLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel6.Name = "lblDI6"
        Me.DigitalInputLabel6.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel6.TabIndex = 113
        Me.DigitalInputLabel6.Text = "DI 6"
        '
        'DigitalInputLabel7
        '
        Me.DigitalInputLabel7.AutoSize = True
        Me.DigitalInputLabel7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel7.Location = New System.Drawing.Point(40, 38)
        Me.DigitalInputLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel7.Name = "lblDI7"
        Me.DigitalInputLabel7.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel7.TabIndex = 112
        Me.DigitalInputLabel7.Text = "DI 7"
        '
        'DigitalInputPicture6
        '
        Me.DigitalInputPicture6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.DigitalInputPicture6.Location = New System.Drawing.Point(72, 18)
        Me.DigitalInputPicture6.Name = "picDI6"
        Me.DigitalInputPicture6.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture6.TabIndex = 111
        Me.DigitalInputPicture6.TabStop = False
        '
        'DigitalInputPicture7
        '
        Me.DigitalInputPicture7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.DigitalInputPicture7.Location = New System.Drawing.Point(33, 18)
        Me.DigitalInputPicture7.Name = "picDI7"
        Me.DigitalInputPicture7.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture7.TabIndex = 110
        Me.DigitalInputPicture7.TabStop = False
        '
        'DigitalInputLabel4
        '
        Me.DigitalInputLabel4.AutoSize = True
        Me.DigitalInputLabel4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel4.Location = New System.Drawing.Point(157, 38)
        Me.DigitalInputLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel4.Name = "lblDI4"
        Me.DigitalInputLabel4.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel4.TabIndex = 109
        Me.DigitalInputLabel4.Text = "DI 4"
        '
        'DigitalInputLabel5
        '
        Me.DigitalInputLabel5.AutoSize = True
        Me.DigitalInputLabel5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel5.Location = New System.Drawing.Point(118, 38)
        Me.DigitalInputLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel5.Name = "lblDI5"
        Me.DigitalInputLabel5.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel5.TabIndex = 108
        Me.DigitalInputLabel5.Text = "DI 5"
        '
        'DigitalInputPicture4
        '
        Me.DigitalInputPicture4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.DigitalInputPicture4.Location = New System.Drawing.Point(150, 18)
        Me.DigitalInputPicture4.Name = "picDI4"
        Me.DigitalInputPicture4.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture4.TabIndex = 107
        Me.DigitalInputPicture4.TabStop = False
        '
        'DigitalInputPicture5
        '
        Me.DigitalInputPicture5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.DigitalInputPicture5.Location = New System.Drawing.Point(111, 18)
        Me.DigitalInputPicture5.Name = "picDI5"
        Me.DigitalInputPicture5.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture5.TabIndex = 106
        Me.DigitalInputPicture5.TabStop = False
        '
        'DigitalInputLabel2
        '
        Me.DigitalInputLabel2.AutoSize = True
        Me.DigitalInputLabel2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel2.Location = New System.Drawing.Point(235, 38)
        Me.DigitalInputLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel2.Name = "lblDI2"
        Me.DigitalInputLabel2.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel2.TabIndex = 105
        Me.DigitalInputLabel2.Text = "DI 2"
        '
        'DigitalInputLabel3
        '
        Me.DigitalInputLabel3.AutoSize = True
        Me.DigitalInputLabel3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel3.Location = New System.Drawing.Point(196, 38)
        Me.DigitalInputLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel3.Name = "lblDI3"
        Me.DigitalInputLabel3.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel3.TabIndex = 104
        Me.DigitalInputLabel3.Text = "DI 3"
        '
        'DigitalInputPicture2
        '
        Me.DigitalInputPicture2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.DigitalInputPicture2.Location = New System.Drawing.Point(228, 18)
        Me.DigitalInputPicture2.Name = "picDI2"
        Me.DigitalInputPicture2.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture2.TabIndex = 103
        Me.DigitalInputPicture2.TabStop = False
        '
        'DigitalInputPicture3
        '
        Me.DigitalInputPicture3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.DigitalInputPicture3.Location = New System.Drawing.Point(189, 18)
        Me.DigitalInputPicture3.Name = "picDI3"
        Me.DigitalInputPicture3.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture3.TabIndex = 102
        Me.DigitalInputPicture3.TabStop = False
        '
        'DigitalInputLabel0
        '
        Me.DigitalInputLabel0.AutoSize = True
        Me.DigitalInputLabel0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel0.Location = New System.Drawing.Point(313, 38)
        Me.DigitalInputLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel0.Name = "lblDI0"
        Me.DigitalInputLabel0.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel0.TabIndex = 101
        Me.DigitalInputLabel0.Text = "DI 0"
        '
        'DigitalInputLabel1
        '
        Me.DigitalInputLabel1.AutoSize = True
        Me.DigitalInputLabel1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel1.Location = New System.Drawing.Point(274, 38)
        Me.DigitalInputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel1.Name = "lblDI1"
        Me.DigitalInputLabel1.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel1.TabIndex = 100
        Me.DigitalInputLabel1.Text = "DI 1"
        '
        'DigitalInputPicture0
        '
        Me.DigitalInputPicture0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.DigitalInputPicture0.Location = New System.Drawing.Point(306, 18)
        Me.DigitalInputPicture0.Name = "picDI0"
        Me.DigitalInputPicture0.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture0.TabIndex = 99
        Me.DigitalInputPicture0.TabStop = False
        '
        'DigitalInputPicture1
        '
        Me.DigitalInputPicture1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.DigitalInputPicture1.Location = New System.Drawing.Point(267, 18)
        Me.DigitalInputPicture1.Name = "picDI1"
        Me.DigitalInputPicture1.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture1.TabIndex = 98
        Me.DigitalInputPicture1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(371, 31)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(100, 21)
        Me.txtDI.TabIndex = 49
        '
        'lblHexDI
        '
        Me.lblHexDI.AutoSize = True
        Me.lblHexDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDI.Location = New System.Drawing.Point(368, 12)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(104, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "Digital Input (Hex)"
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.lblHexDO)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 321)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(535, 60)
        Me.grpDO.TabIndex = 26
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(371, 31)
        Me.txtDO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDO.Name = "txtDO"
        Me.txtDO.ReadOnly = True
        Me.txtDO.Size = New System.Drawing.Size(100, 21)
        Me.txtDO.TabIndex = 49
        '
        'lblHexDO
        '
        Me.lblHexDO.AutoSize = True
        Me.lblHexDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDO.Location = New System.Drawing.Point(368, 13)
        Me.lblHexDO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDO.Name = "lblHexDO"
        Me.lblHexDO.Size = New System.Drawing.Size(113, 15)
        Me.lblHexDO.TabIndex = 48
        Me.lblHexDO.Text = "Digital Output (Hex)"
        '
        'cmdDO0
        '
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(305, 16)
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
        Me.cmdDO1.Location = New System.Drawing.Point(266, 16)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        '
        'cmdDO2
        '
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(227, 16)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 37
        Me.cmdDO2.Text = "DO 2"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        '
        'cmdDO3
        '
        Me.cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        Me.cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO3.Location = New System.Drawing.Point(188, 16)
        Me.cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO3.Name = "cmdDO3"
        Me.cmdDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO3.TabIndex = 36
        Me.cmdDO3.Text = "DO 3"
        Me.cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO3.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabMapping)
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPODO)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(281, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 305)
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
        Me.TabMapping.Size = New System.Drawing.Size(262, 278)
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
        Me.GridMapping.Size = New System.Drawing.Size(255, 270)
        Me.GridMapping.TabIndex = 0
        Me.GridMapping.TabStop = False
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.AnalogOutputLabel0Cfs)
        Me.TabCFS.Controls.Add(Me.AnalogOutputLabel1Cfs)
        Me.TabCFS.Controls.Add(Me.txtAQ1CFS)
        Me.TabCFS.Controls.Add(Me.txtAQ0CFS)
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.lblsec)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe2)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe3)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(262, 278)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        '
        'AnalogOutputLabel0Cfs
        '
        Me.AnalogOutputLabel0Cfs.AutoSize = True
        Me.AnalogOutputLabel0Cfs.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel0Cfs.Location = New System.Drawing.Point(79, 91)
        Me.AnalogOutputLabel0Cfs.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel0Cfs.Name = "lblAQ0CFS"
        Me.AnalogOutputLabel0Cfs.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel0Cfs.TabIndex = 196
        Me.AnalogOutputLabel0Cfs.Text = "AQ0"
        '
        'AnalogOutputLabel1Cfs
        '
        Me.AnalogOutputLabel1Cfs.AutoSize = True
        Me.AnalogOutputLabel1Cfs.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel1Cfs.Location = New System.Drawing.Point(79, 121)
        Me.AnalogOutputLabel1Cfs.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel1Cfs.Name = "lblAQ1CFS"
        Me.AnalogOutputLabel1Cfs.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel1Cfs.TabIndex = 195
        Me.AnalogOutputLabel1Cfs.Text = "AQ1"
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(109, 118)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 1000")
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(109, 88)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 1000")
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
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(196, 160)
        Me.lblsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(27, 15)
        Me.lblsec.TabIndex = 54
        Me.lblsec.Text = "sec"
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
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(30, 160)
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
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(169, 34)
        Me.cmdCommFailSafe0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe0.Name = "cmdCommFailSafe0"
        Me.cmdCommFailSafe0.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe0.TabIndex = 0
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
        Me.cmdCommFailSafe3.Text = "DO 3"
        Me.cmdCommFailSafe3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe3.UseVisualStyleBackColor = True
        '
        'TabPODO
        '
        Me.TabPODO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPODO.Controls.Add(Me.AnalogOutputLabel0Poao)
        Me.TabPODO.Controls.Add(Me.AnalogOutputLabel1Poao)
        Me.TabPODO.Controls.Add(Me.txtAQ1POAO)
        Me.TabPODO.Controls.Add(Me.txtAQ0POAO)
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
        Me.TabPODO.Size = New System.Drawing.Size(262, 278)
        Me.TabPODO.TabIndex = 1
        Me.TabPODO.Text = "Power On Digital Output"
        '
        'AnalogOutputLabel0Poao
        '
        Me.AnalogOutputLabel0Poao.AutoSize = True
        Me.AnalogOutputLabel0Poao.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel0Poao.Location = New System.Drawing.Point(80, 94)
        Me.AnalogOutputLabel0Poao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel0Poao.Name = "lblAQ0POAO"
        Me.AnalogOutputLabel0Poao.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel0Poao.TabIndex = 196
        Me.AnalogOutputLabel0Poao.Text = "AQ0"
        '
        'AnalogOutputLabel1Poao
        '
        Me.AnalogOutputLabel1Poao.AutoSize = True
        Me.AnalogOutputLabel1Poao.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AnalogOutputLabel1Poao.Location = New System.Drawing.Point(80, 124)
        Me.AnalogOutputLabel1Poao.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel1Poao.Name = "lblAQ1POAO"
        Me.AnalogOutputLabel1Poao.Size = New System.Drawing.Size(29, 14)
        Me.AnalogOutputLabel1Poao.TabIndex = 195
        Me.AnalogOutputLabel1Poao.Text = "AQ1"
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(111, 121)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 154
        Me.ToolTip1.SetToolTip(Me.txtAQ1POAO, "0 ~ 1000")
        '
        'txtAQ0POAO
        '
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(111, 91)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 153
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 1000")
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
        Me.cmdPowerOnDO3.Text = "DO 3"
        Me.cmdPowerOnDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO3.UseVisualStyleBackColor = True
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.SerialNumberCaption)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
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
        Me.grpARModules.Size = New System.Drawing.Size(263, 304)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1010 Modbus "
        '
        'SerialNumberCaption
        '
        Me.SerialNumberCaption.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerialNumberCaption.Location = New System.Drawing.Point(11, 277)
        Me.SerialNumberCaption.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SerialNumberCaption.Name = "lblSN"
        Me.SerialNumberCaption.Size = New System.Drawing.Size(33, 15)
        Me.SerialNumberCaption.TabIndex = 70
        Me.SerialNumberCaption.Text = "S/N :"
        Me.SerialNumberCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(45, 276)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 69
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(104, 101)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(32, 104)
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
        Me.cmdUp.Location = New System.Drawing.Point(218, 20)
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
        Me.cmdDown.Location = New System.Drawing.Point(218, 32)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(176, 22)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'lblCSEnable
        '
        Me.lblCSEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSEnable.Location = New System.Drawing.Point(25, 252)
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
        Me.txtCSEnable.Location = New System.Drawing.Point(153, 249)
        Me.txtCSEnable.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSEnable.Name = "txtCSEnable"
        Me.txtCSEnable.Size = New System.Drawing.Size(65, 21)
        Me.txtCSEnable.TabIndex = 33
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(42, 223)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 32
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(158, 179)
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
        Me.lblFirmware.Location = New System.Drawing.Point(32, 185)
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
        Me.txtVer.Location = New System.Drawing.Point(104, 182)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(104, 153)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(32, 156)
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
        Me.cboStopBits.Location = New System.Drawing.Point(104, 126)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(32, 129)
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
        Me.cboParity.Location = New System.Drawing.Point(104, 74)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(32, 78)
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
        Me.cboBaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cboBaudRate.Location = New System.Drawing.Point(104, 47)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(148, 25)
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
        Me.lblCSFlag.Location = New System.Drawing.Point(42, 207)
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
        Me.lblHex.Location = New System.Drawing.Point(83, 25)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(111, 22)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(32, 51)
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
        Me.lblStation.Location = New System.Drawing.Point(32, 25)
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
        'AnalogIoForm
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
        Me.Name = "frm1010"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.AnalogInputGroup.ResumeLayout(False)
        Me.AnalogInputGroup.PerformLayout()
        Me.AnalogOutputGroup.ResumeLayout(False)
        Me.AnalogOutputGroup.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.DigitalInputPicture6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDO.ResumeLayout(False)
        Me.grpDO.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.TabPODO.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
