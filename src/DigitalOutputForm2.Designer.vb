Partial Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DigitalOutputForm2))
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.diGroup = New System.Windows.Forms.GroupBox
        Me.diLabel6 = New System.Windows.Forms.Label
        Me.diLabel7 = New System.Windows.Forms.Label
        Me.diPicture6 = New System.Windows.Forms.PictureBox
        Me.diPicture7 = New System.Windows.Forms.PictureBox
        Me.diLabel4 = New System.Windows.Forms.Label
        Me.diLabel5 = New System.Windows.Forms.Label
        Me.diPicture4 = New System.Windows.Forms.PictureBox
        Me.diPicture5 = New System.Windows.Forms.PictureBox
        Me.diLabel2 = New System.Windows.Forms.Label
        Me.diLabel3 = New System.Windows.Forms.Label
        Me.diPicture2 = New System.Windows.Forms.PictureBox
        Me.diPicture3 = New System.Windows.Forms.PictureBox
        Me.diLabel0 = New System.Windows.Forms.Label
        Me.diLabel1 = New System.Windows.Forms.Label
        Me.diPicture0 = New System.Windows.Forms.PictureBox
        Me.diPicture1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.doGroup = New System.Windows.Forms.GroupBox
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
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO2 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO3 = New System.Windows.Forms.Button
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
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.picModule.SuspendLayout()
        Me.diGroup.SuspendLayout()
        CType(Me.diPicture6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.doGroup.SuspendLayout()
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
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.diGroup)
        Me.picModule.Controls.Add(Me.doGroup)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(740, 585)
        Me.picModule.TabIndex = 3
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(720, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'grpDI
        '
        Me.diGroup.Controls.Add(Me.diLabel6)
        Me.diGroup.Controls.Add(Me.diLabel7)
        Me.diGroup.Controls.Add(Me.diPicture6)
        Me.diGroup.Controls.Add(Me.diPicture7)
        Me.diGroup.Controls.Add(Me.diLabel4)
        Me.diGroup.Controls.Add(Me.diLabel5)
        Me.diGroup.Controls.Add(Me.diPicture4)
        Me.diGroup.Controls.Add(Me.diPicture5)
        Me.diGroup.Controls.Add(Me.diLabel2)
        Me.diGroup.Controls.Add(Me.diLabel3)
        Me.diGroup.Controls.Add(Me.diPicture2)
        Me.diGroup.Controls.Add(Me.diPicture3)
        Me.diGroup.Controls.Add(Me.diLabel0)
        Me.diGroup.Controls.Add(Me.diLabel1)
        Me.diGroup.Controls.Add(Me.diPicture0)
        Me.diGroup.Controls.Add(Me.diPicture1)
        Me.diGroup.Controls.Add(Me.txtDI)
        Me.diGroup.Controls.Add(Me.lblHexDI)
        Me.diGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.diGroup.Location = New System.Drawing.Point(12, 374)
        Me.diGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.diGroup.Name = "grpDI"
        Me.diGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.diGroup.Size = New System.Drawing.Size(510, 65)
        Me.diGroup.TabIndex = 28
        Me.diGroup.TabStop = False
        Me.diGroup.Text = " Digital Input "
        '
        'lblDI6
        '
        Me.diLabel6.AutoSize = True
        Me.diLabel6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel6.Location = New System.Drawing.Point(79, 40)
        Me.diLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel6.Name = "lblDI6"
        Me.diLabel6.Size = New System.Drawing.Size(23, 12)
        Me.diLabel6.TabIndex = 145
        Me.diLabel6.Text = "DI 6"
        '
        'lblDI7
        '
        Me.diLabel7.AutoSize = True
        Me.diLabel7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel7.Location = New System.Drawing.Point(40, 40)
        Me.diLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel7.Name = "lblDI7"
        Me.diLabel7.Size = New System.Drawing.Size(23, 12)
        Me.diLabel7.TabIndex = 144
        Me.diLabel7.Text = "DI 7"
        '
        'picDI6
        '
        Me.diPicture6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.diPicture6.Location = New System.Drawing.Point(72, 20)
        Me.diPicture6.Name = "picDI6"
        Me.diPicture6.Size = New System.Drawing.Size(38, 35)
        Me.diPicture6.TabIndex = 143
        Me.diPicture6.TabStop = False
        '
        'picDI7
        '
        Me.diPicture7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.diPicture7.Location = New System.Drawing.Point(33, 20)
        Me.diPicture7.Name = "picDI7"
        Me.diPicture7.Size = New System.Drawing.Size(38, 35)
        Me.diPicture7.TabIndex = 142
        Me.diPicture7.TabStop = False
        '
        'lblDI4
        '
        Me.diLabel4.AutoSize = True
        Me.diLabel4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel4.Location = New System.Drawing.Point(157, 40)
        Me.diLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel4.Name = "lblDI4"
        Me.diLabel4.Size = New System.Drawing.Size(23, 12)
        Me.diLabel4.TabIndex = 141
        Me.diLabel4.Text = "DI 4"
        '
        'lblDI5
        '
        Me.diLabel5.AutoSize = True
        Me.diLabel5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel5.Location = New System.Drawing.Point(118, 40)
        Me.diLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel5.Name = "lblDI5"
        Me.diLabel5.Size = New System.Drawing.Size(23, 12)
        Me.diLabel5.TabIndex = 140
        Me.diLabel5.Text = "DI 5"
        '
        'picDI4
        '
        Me.diPicture4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.diPicture4.Location = New System.Drawing.Point(150, 20)
        Me.diPicture4.Name = "picDI4"
        Me.diPicture4.Size = New System.Drawing.Size(38, 35)
        Me.diPicture4.TabIndex = 139
        Me.diPicture4.TabStop = False
        '
        'picDI5
        '
        Me.diPicture5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.diPicture5.Location = New System.Drawing.Point(111, 20)
        Me.diPicture5.Name = "picDI5"
        Me.diPicture5.Size = New System.Drawing.Size(38, 35)
        Me.diPicture5.TabIndex = 138
        Me.diPicture5.TabStop = False
        '
        'lblDI2
        '
        Me.diLabel2.AutoSize = True
        Me.diLabel2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel2.Location = New System.Drawing.Point(235, 40)
        Me.diLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel2.Name = "lblDI2"
        Me.diLabel2.Size = New System.Drawing.Size(23, 12)
        Me.diLabel2.TabIndex = 137
        Me.diLabel2.Text = "DI 2"
        '
        'lblDI3
        '
        Me.diLabel3.AutoSize = True
        Me.diLabel3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel3.Location = New System.Drawing.Point(196, 40)
        Me.diLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel3.Name = "lblDI3"
        Me.diLabel3.Size = New System.Drawing.Size(23, 12)
        Me.diLabel3.TabIndex = 136
        Me.diLabel3.Text = "DI 3"
        '
        'picDI2
        '
        Me.diPicture2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.diPicture2.Location = New System.Drawing.Point(228, 20)
        Me.diPicture2.Name = "picDI2"
        Me.diPicture2.Size = New System.Drawing.Size(38, 35)
        Me.diPicture2.TabIndex = 135
        Me.diPicture2.TabStop = False
        '
        'picDI3
        '
        Me.diPicture3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.diPicture3.Location = New System.Drawing.Point(189, 20)
        Me.diPicture3.Name = "picDI3"
        Me.diPicture3.Size = New System.Drawing.Size(38, 35)
        Me.diPicture3.TabIndex = 134
        Me.diPicture3.TabStop = False
        '
        'lblDI0
        '
        Me.diLabel0.AutoSize = True
        Me.diLabel0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel0.Location = New System.Drawing.Point(313, 40)
        Me.diLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel0.Name = "lblDI0"
        Me.diLabel0.Size = New System.Drawing.Size(23, 12)
        Me.diLabel0.TabIndex = 133
        Me.diLabel0.Text = "DI 0"
        '
        'lblDI1
        '
        Me.diLabel1.AutoSize = True
        Me.diLabel1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.diLabel1.Location = New System.Drawing.Point(274, 40)
        Me.diLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.diLabel1.Name = "lblDI1"
        Me.diLabel1.Size = New System.Drawing.Size(23, 12)
        Me.diLabel1.TabIndex = 132
        Me.diLabel1.Text = "DI 1"
        '
        'picDI0
        '
        Me.diPicture0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.diPicture0.Location = New System.Drawing.Point(306, 20)
        Me.diPicture0.Name = "picDI0"
        Me.diPicture0.Size = New System.Drawing.Size(38, 35)
        Me.diPicture0.TabIndex = 131
        Me.diPicture0.TabStop = False
        '
        'picDI1
        '
        Me.diPicture1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.diPicture1.Location = New System.Drawing.Point(267, 20)
        Me.diPicture1.Name = "picDI1"
        Me.diPicture1.Size = New System.Drawing.Size(38, 35)
        Me.diPicture1.TabIndex = 130
        Me.diPicture1.TabStop = False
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
        'lblHexDI
        '
        Me.lblHexDI.AutoSize = True
        Me.lblHexDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDI.Location = New System.Drawing.Point(368, 16)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(104, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "Digital Input (Hex)"
        '
        'grpDO
        '
        Me.doGroup.Controls.Add(Me.txtDO)
        Me.doGroup.Controls.Add(Me.lblHexDO)
        Me.doGroup.Controls.Add(Me.cmdDO0)
        Me.doGroup.Controls.Add(Me.cmdDO1)
        Me.doGroup.Controls.Add(Me.cmdDO2)
        Me.doGroup.Controls.Add(Me.cmdDO3)
        Me.doGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.doGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.doGroup.Location = New System.Drawing.Point(12, 305)
        Me.doGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.doGroup.Name = "grpDO"
        Me.doGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.doGroup.Size = New System.Drawing.Size(510, 65)
        Me.doGroup.TabIndex = 26
        Me.doGroup.TabStop = False
        Me.doGroup.Text = " Digital Output "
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
        'lblHexDO
        '
        Me.lblHexDO.AutoSize = True
        Me.lblHexDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDO.Location = New System.Drawing.Point(368, 16)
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
        Me.cmdDO0.Location = New System.Drawing.Point(305, 19)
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
        Me.cmdDO1.Location = New System.Drawing.Point(266, 19)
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
        Me.cmdDO2.Location = New System.Drawing.Point(227, 19)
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
        Me.cmdDO3.Location = New System.Drawing.Point(188, 19)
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
        Me.TabCFS.Size = New System.Drawing.Size(262, 263)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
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
        Me.grpARModules.Text = " 1060 Modbus "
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
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(132, 23)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        Me.lblDec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(67, 23)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        Me.lblHex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'DigitalOutputForm2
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
        Me.Name = "DigitalOutputForm2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.diGroup.ResumeLayout(False)
        Me.diGroup.PerformLayout()
        CType(Me.diPicture6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.doGroup.ResumeLayout(False)
        Me.doGroup.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.TabPODO.ResumeLayout(False)
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
