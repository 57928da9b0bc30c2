Partial Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    '注意: 以下為 Windows 窗體設計工具所需的程序
    '可以使用 Windows 窗體設計工具進行修改。不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WiFiSettingsForm))
        Me.picModule = New System.Windows.Forms.Panel()
        Me.SSTabAnalog = New System.Windows.Forms.TabControl()
        Me.TabAnalog1 = New System.Windows.Forms.TabPage()
        Me.GridAI1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabAnalog2 = New System.Windows.Forms.TabPage()
        Me.GridAI2 = New System.Windows.Forms.DataGridView()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabAnalog3 = New System.Windows.Forms.TabPage()
        Me.GridAI3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn72 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.DigitalOutputGroup = New System.Windows.Forms.GroupBox()
        Me.lbl00017 = New System.Windows.Forms.Label()
        Me.lbl00018 = New System.Windows.Forms.Label()
        Me.txtDO = New System.Windows.Forms.TextBox()
        Me.lblHexDO = New System.Windows.Forms.Label()
        Me.cmdDO0 = New System.Windows.Forms.Button()
        Me.cmdDO1 = New System.Windows.Forms.Button()
        Me.DigitalInputGroup = New System.Windows.Forms.GroupBox()
        Me.lbl00001 = New System.Windows.Forms.Label()
        Me.DiFirstLabel = New System.Windows.Forms.Label()
        Me.DiSecondLabel = New System.Windows.Forms.Label()
        Me.DiFirstPicture = New System.Windows.Forms.PictureBox()
        Me.DiSecondPicture = New System.Windows.Forms.PictureBox()
        Me.txtDI = New System.Windows.Forms.TextBox()
        Me.lblHexDI = New System.Windows.Forms.Label()
        Me.lbl00002 = New System.Windows.Forms.Label()
        Me.grpBurnoutSignal = New System.Windows.Forms.GroupBox()
        Me.AiChannelLabel2 = New System.Windows.Forms.Label()
        Me.AiChannelLabel3 = New System.Windows.Forms.Label()
        Me.AiChannelLabel0 = New System.Windows.Forms.Label()
        Me.AiChannelLabel1 = New System.Windows.Forms.Label()
        Me.BurnoutLabel1 = New System.Windows.Forms.Label()
        Me.BurnoutLabel2 = New System.Windows.Forms.Label()
        Me.BurnoutLabel3 = New System.Windows.Forms.Label()
        Me.BurnoutLabel4 = New System.Windows.Forms.Label()
        Me.picBurnOut2 = New System.Windows.Forms.PictureBox()
        Me.picBurnOut3 = New System.Windows.Forms.PictureBox()
        Me.picBurnOut0 = New System.Windows.Forms.PictureBox()
        Me.picBurnOut1 = New System.Windows.Forms.PictureBox()
        Me.txtBurnOut = New System.Windows.Forms.TextBox()
        Me.lblHexBurnout = New System.Windows.Forms.Label()
        Me.AOGroupBox = New System.Windows.Forms.GroupBox()
        Me.AQ1Label = New System.Windows.Forms.Label()
        Me.AQ0Label = New System.Windows.Forms.Label()
        Me.txtAQ1 = New System.Windows.Forms.TextBox()
        Me.txtAQ0 = New System.Windows.Forms.TextBox()
        Me.Register40018Label = New System.Windows.Forms.Label()
        Me.Register40017Label = New System.Windows.Forms.Label()
        Me.AQ1Button = New System.Windows.Forms.Button()
        Me.AQ0Button = New System.Windows.Forms.Button()
        Me.SSTabModule = New System.Windows.Forms.TabControl()
        Me.TabSettings = New System.Windows.Forms.TabPage()
        Me.cmdUpdatePODO = New System.Windows.Forms.Button()
        Me.cmdRestorePODO = New System.Windows.Forms.Button()
        Me.cmdUpdateCFS = New System.Windows.Forms.Button()
        Me.cmdRestoreCFS = New System.Windows.Forms.Button()
        Me.grpPODO = New System.Windows.Forms.GroupBox()
        Me.AQ1POAOLabel = New System.Windows.Forms.Label()
        Me.AQ0POAOLabel = New System.Windows.Forms.Label()
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox()
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox()
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button()
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button()
        Me.CFSGroupBox = New System.Windows.Forms.GroupBox()
        Me.AQ1CFSLabel = New System.Windows.Forms.Label()
        Me.AQ0CFSLabel = New System.Windows.Forms.Label()
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox()
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox()
        Me.lblmsec = New System.Windows.Forms.Label()
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox()
        Me.lblTimeoutCFS = New System.Windows.Forms.Label()
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button()
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button()
        Me.TabTypeCode = New System.Windows.Forms.TabPage()
        Me.cmdUpdateCodeOutput = New System.Windows.Forms.Button()
        Me.cmdRestoreCodeOutput = New System.Windows.Forms.Button()
        Me.grpOutputType = New System.Windows.Forms.GroupBox()
        Me.TCAQ1Label = New System.Windows.Forms.Label()
        Me.TCAQ0Label = New System.Windows.Forms.Label()
        Me.cboCodeOut1 = New System.Windows.Forms.ComboBox()
        Me.cboCodeOut0 = New System.Windows.Forms.ComboBox()
        Me.grpInputType = New System.Windows.Forms.GroupBox()
        Me.lblTCAI3 = New System.Windows.Forms.Label()
        Me.lblTCAI2 = New System.Windows.Forms.Label()
        Me.lblTCAI1 = New System.Windows.Forms.Label()
        Me.lblTCAI0 = New System.Windows.Forms.Label()
        Me.cboCode3 = New System.Windows.Forms.ComboBox()
        Me.cboCode2 = New System.Windows.Forms.ComboBox()
        Me.cboCode1 = New System.Windows.Forms.ComboBox()
        Me.cboCode0 = New System.Windows.Forms.ComboBox()
        Me.cmdUpdateCode = New System.Windows.Forms.Button()
        Me.cmdRestoreCode = New System.Windows.Forms.Button()
        Me.TabWiFi = New System.Windows.Forms.TabPage()
        Me.grpPort = New System.Windows.Forms.GroupBox()
        Me.txtRPort = New System.Windows.Forms.TextBox()
        Me.lblRPort = New System.Windows.Forms.Label()
        Me.txtLPort = New System.Windows.Forms.TextBox()
        Me.lblLPort = New System.Windows.Forms.Label()
        Me.cmdUpdateWiFi = New System.Windows.Forms.Button()
        Me.cmdRestoreWiFi = New System.Windows.Forms.Button()
        Me.cboProtocolWiFi = New System.Windows.Forms.ComboBox()
        Me.lblProtocolWiFi = New System.Windows.Forms.Label()
        Me.cboMode = New System.Windows.Forms.ComboBox()
        Me.cboPower = New System.Windows.Forms.ComboBox()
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
        Me.lblGateway = New System.Windows.Forms.Label()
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
        Me.lblIP = New System.Windows.Forms.Label()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.txtMAC = New System.Windows.Forms.TextBox()
        Me.lblMAC = New System.Windows.Forms.Label()
        Me.cboChannel = New System.Windows.Forms.ComboBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtSSID = New System.Windows.Forms.TextBox()
        Me.chkEncryption = New System.Windows.Forms.CheckBox()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.lblChannel = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblSSID = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.TabMisc = New System.Windows.Forms.TabPage()
        Me.cmdUpdateMisc = New System.Windows.Forms.Button()
        Me.cmdRestoreMisc = New System.Windows.Forms.Button()
        Me.grpAIOffset = New System.Windows.Forms.GroupBox()
        Me.lblMisceCalibration = New System.Windows.Forms.Label()
        Me.lblDeg3 = New System.Windows.Forms.Label()
        Me.lblDeg1 = New System.Windows.Forms.Label()
        Me.lblDeg2 = New System.Windows.Forms.Label()
        Me.lblDeg0 = New System.Windows.Forms.Label()
        Me.txtAIOffset2 = New System.Windows.Forms.TextBox()
        Me.lblMisAI2 = New System.Windows.Forms.Label()
        Me.txtAIOffset3 = New System.Windows.Forms.TextBox()
        Me.lblMisAI3 = New System.Windows.Forms.Label()
        Me.txtAIOffset0 = New System.Windows.Forms.TextBox()
        Me.lblMisAI0 = New System.Windows.Forms.Label()
        Me.txtAIOffset1 = New System.Windows.Forms.TextBox()
        Me.lblMisAI1 = New System.Windows.Forms.Label()
        Me.grpARModules = New System.Windows.Forms.GroupBox()
        Me.lblms = New System.Windows.Forms.Label()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblSN = New System.Windows.Forms.Label()
        Me.txtDataBit = New System.Windows.Forms.TextBox()
        Me.lblDataBit = New System.Windows.Forms.Label()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.txtDec = New System.Windows.Forms.TextBox()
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
        Me.lblHex = New System.Windows.Forms.Label()
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalog1.SuspendLayout()
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog2.SuspendLayout()
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog3.SuspendLayout()
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DigitalOutputGroup.SuspendLayout()
        Me.DigitalInputGroup.SuspendLayout()
        CType(Me.DiFirstPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiSecondPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBurnoutSignal.SuspendLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AOGroupBox.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.grpPODO.SuspendLayout()
        Me.CFSGroupBox.SuspendLayout()
        Me.TabTypeCode.SuspendLayout()
        Me.grpOutputType.SuspendLayout()
        Me.grpInputType.SuspendLayout()
        Me.TabWiFi.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.TabMisc.SuspendLayout()
        Me.grpAIOffset.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTabAnalog)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.DigitalOutputGroup)
        Me.picModule.Controls.Add(Me.DigitalInputGroup)
        Me.picModule.Controls.Add(Me.grpBurnoutSignal)
        Me.picModule.Controls.Add(Me.AOGroupBox)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(762, 602)
        Me.picModule.TabIndex = 4
        '
        'SSTabAnalog
        '
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog1)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog2)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog3)
        Me.SSTabAnalog.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.SSTabAnalog.Location = New System.Drawing.Point(12, 441)
        Me.SSTabAnalog.Name = "SSTabAnalog"
        Me.SSTabAnalog.SelectedIndex = 0
        Me.SSTabAnalog.Size = New System.Drawing.Size(689, 147)
        Me.SSTabAnalog.TabIndex = 69
        '
        'TabAnalog1
        '
        Me.TabAnalog1.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalog1.Controls.Add(Me.GridAI1)
        Me.TabAnalog1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabAnalog1.Location = New System.Drawing.Point(4, 23)
        Me.TabAnalog1.Name = "TabAnalog1"
        Me.TabAnalog1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalog1.Size = New System.Drawing.Size(681, 120)
        Me.TabAnalog1.TabIndex = 0
        Me.TabAnalog1.Text = "Analog Tab1"
        '
        'GridAI1
        '
        Me.GridAI1.AllowUserToAddRows = False
        Me.GridAI1.AllowUserToDeleteRows = False
        Me.GridAI1.AllowUserToResizeColumns = False
        Me.GridAI1.AllowUserToResizeRows = False
        Me.GridAI1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAI1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10, Me.Column11, Me.Column12})
        Me.GridAI1.Location = New System.Drawing.Point(10, 8)
        Me.GridAI1.Name = "GridAI1"
        Me.GridAI1.RowHeadersWidth = 60
        Me.GridAI1.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI1.RowTemplate.Height = 20
        Me.GridAI1.RowTemplate.ReadOnly = True
        Me.GridAI1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAI1.Size = New System.Drawing.Size(576, 104)
        Me.GridAI1.TabIndex = 234
        '
        'Column1
        '
        DataGridViewCellStyle27 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle27
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 65
        '
        'Column2
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column5.HeaderText = "40113"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 65
        '
        'Column6
        '
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column6.HeaderText = "  "
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column8.HeaderText = "  "
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 26
        '
        'Column9
        '
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column9.HeaderText = "40145"
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 65
        '
        'Column10
        '
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column10.HeaderText = "  "
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 26
        '
        'Column11
        '
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column11.HeaderText = "40161"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 65
        '
        'Column12
        '
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column12.HeaderText = "  "
        Me.Column12.Name = "Column12"
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 20
        '
        'TabAnalog2
        '
        Me.TabAnalog2.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalog2.Controls.Add(Me.GridAI2)
        Me.TabAnalog2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TabAnalog2.Location = New System.Drawing.Point(4, 23)
        Me.TabAnalog2.Name = "TabAnalog2"
        Me.TabAnalog2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalog2.Size = New System.Drawing.Size(681, 120)
        Me.TabAnalog2.TabIndex = 1
        Me.TabAnalog2.Text = "Analog Tab2"
        '
        'GridAI2
        '
        Me.GridAI2.AllowUserToAddRows = False
        Me.GridAI2.AllowUserToDeleteRows = False
        Me.GridAI2.AllowUserToResizeColumns = False
        Me.GridAI2.AllowUserToResizeRows = False
        Me.GridAI2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GridAI2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.GridAI2.Location = New System.Drawing.Point(10, 8)
        Me.GridAI2.Name = "GridAI2"
        Me.GridAI2.RowHeadersWidth = 60
        Me.GridAI2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI2.RowTemplate.Height = 20
        Me.GridAI2.RowTemplate.ReadOnly = True
        Me.GridAI2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAI2.Size = New System.Drawing.Size(556, 104)
        Me.GridAI2.TabIndex = 243
        '
        'Column13
        '
        Me.Column13.HeaderText = "40609"
        Me.Column13.Name = "Column13"
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 65
        '
        'Column14
        '
        Me.Column14.HeaderText = "  "
        Me.Column14.Name = "Column14"
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Visible = False
        Me.Column14.Width = 5
        '
        'Column15
        '
        Me.Column15.HeaderText = "40641"
        Me.Column15.Name = "Column15"
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 65
        '
        'Column16
        '
        Me.Column16.HeaderText = " "
        Me.Column16.Name = "Column16"
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 26
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn17.HeaderText = "40673"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn18.HeaderText = "  "
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 26
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "40705"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 65
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = " "
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Visible = False
        Me.DataGridViewTextBoxColumn20.Width = 5
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "40737"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 65
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.HeaderText = " "
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 26
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "40769"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 65
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.HeaderText = " "
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 26
        '
        'TabAnalog3
        '
        Me.TabAnalog3.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalog3.Controls.Add(Me.GridAI3)
        Me.TabAnalog3.Location = New System.Drawing.Point(4, 23)
        Me.TabAnalog3.Name = "TabAnalog3"
        Me.TabAnalog3.Size = New System.Drawing.Size(681, 120)
        Me.TabAnalog3.TabIndex = 2
        Me.TabAnalog3.Text = "Analog Tab3"
        '
        'GridAI3
        '
        Me.GridAI3.AllowUserToAddRows = False
        Me.GridAI3.AllowUserToDeleteRows = False
        Me.GridAI3.AllowUserToResizeColumns = False
        Me.GridAI3.AllowUserToResizeRows = False
        Me.GridAI3.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle17 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.GridAI3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.DataGridViewTextBoxColumn72})
        Me.GridAI3.Location = New System.Drawing.Point(10, 8)
        Me.GridAI3.Name = "GridAI3"
        Me.GridAI3.RowHeadersWidth = 60
        Me.GridAI3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI3.RowTemplate.Height = 20
        Me.GridAI3.RowTemplate.ReadOnly = True
        Me.GridAI3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAI3.Size = New System.Drawing.Size(556, 104)
        Me.GridAI3.TabIndex = 252
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "40801"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 65
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 5
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "40833"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 65
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = " "
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 26
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "40865"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn65.Width = 65
        '
        'DataGridViewTextBoxColumn66
        '
        Me.DataGridViewTextBoxColumn66.HeaderText = " "
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn66.Width = 26
        '
        'DataGridViewTextBoxColumn67
        '
        Me.DataGridViewTextBoxColumn67.HeaderText = "40897"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn67.Width = 65
        '
        'DataGridViewTextBoxColumn68
        '
        Me.DataGridViewTextBoxColumn68.HeaderText = " "
        Me.DataGridViewTextBoxColumn68.Name = "DataGridViewTextBoxColumn68"
        Me.DataGridViewTextBoxColumn68.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn68.Visible = False
        Me.DataGridViewTextBoxColumn68.Width = 5
        '
        'DataGridViewTextBoxColumn69
        '
        Me.DataGridViewTextBoxColumn69.HeaderText = "40929"
        Me.DataGridViewTextBoxColumn69.Name = "DataGridViewTextBoxColumn69"
        Me.DataGridViewTextBoxColumn69.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn69.Width = 65
        '
        'DataGridViewTextBoxColumn70
        '
        Me.DataGridViewTextBoxColumn70.HeaderText = " "
        Me.DataGridViewTextBoxColumn70.Name = "DataGridViewTextBoxColumn70"
        Me.DataGridViewTextBoxColumn70.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn70.Width = 26
        '
        'DataGridViewTextBoxColumn71
        '
        Me.DataGridViewTextBoxColumn71.HeaderText = "40961"
        Me.DataGridViewTextBoxColumn71.Name = "DataGridViewTextBoxColumn71"
        Me.DataGridViewTextBoxColumn71.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn71.Width = 65
        '
        'DataGridViewTextBoxColumn72
        '
        Me.DataGridViewTextBoxColumn72.HeaderText = " "
        Me.DataGridViewTextBoxColumn72.Name = "DataGridViewTextBoxColumn72"
        Me.DataGridViewTextBoxColumn72.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn72.Width = 26
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(741, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 65
        '
        'DigitalOutputGroup
        '
        Me.DigitalOutputGroup.Controls.Add(Me.lbl00017)
        Me.DigitalOutputGroup.Controls.Add(Me.lbl00018)
        Me.DigitalOutputGroup.Controls.Add(Me.txtDO)
        Me.DigitalOutputGroup.Controls.Add(Me.lblHexDO)
        Me.DigitalOutputGroup.Controls.Add(Me.cmdDO0)
        Me.DigitalOutputGroup.Controls.Add(Me.cmdDO1)
        Me.DigitalOutputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitalOutputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DigitalOutputGroup.Location = New System.Drawing.Point(12, 293)
        Me.DigitalOutputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DigitalOutputGroup.Name = "grpDO"
        Me.DigitalOutputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DigitalOutputGroup.Size = New System.Drawing.Size(195, 74)
        Me.DigitalOutputGroup.TabIndex = 26
        Me.DigitalOutputGroup.TabStop = False
        Me.DigitalOutputGroup.Text = " Digital Output "
        '
        'lbl00017
        '
        Me.lbl00017.AutoSize = True
        Me.lbl00017.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl00017.Location = New System.Drawing.Point(62, 57)
        Me.lbl00017.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl00017.Name = "lbl00017"
        Me.lbl00017.Size = New System.Drawing.Size(37, 13)
        Me.lbl00017.TabIndex = 101
        Me.lbl00017.Text = "00017"
        '
        'lbl00018
        '
        Me.lbl00018.AutoSize = True
        Me.lbl00018.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl00018.Location = New System.Drawing.Point(22, 57)
        Me.lbl00018.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl00018.Name = "lbl00018"
        Me.lbl00018.Size = New System.Drawing.Size(37, 13)
        Me.lbl00018.TabIndex = 100
        Me.lbl00018.Text = "00018"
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
        'DigitalInputGroup
        '
        Me.DigitalInputGroup.Controls.Add(Me.lbl00001)
        Me.DigitalInputGroup.Controls.Add(Me.DiFirstLabel)
        Me.DigitalInputGroup.Controls.Add(Me.DiSecondLabel)
        Me.DigitalInputGroup.Controls.Add(Me.DiFirstPicture)
        Me.DigitalInputGroup.Controls.Add(Me.DiSecondPicture)
        Me.DigitalInputGroup.Controls.Add(Me.txtDI)
        Me.DigitalInputGroup.Controls.Add(Me.lblHexDI)
        Me.DigitalInputGroup.Controls.Add(Me.lbl00002)
        Me.DigitalInputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitalInputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DigitalInputGroup.Location = New System.Drawing.Point(219, 293)
        Me.DigitalInputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DigitalInputGroup.Name = "grpDI"
        Me.DigitalInputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DigitalInputGroup.Size = New System.Drawing.Size(195, 74)
        Me.DigitalInputGroup.TabIndex = 27
        Me.DigitalInputGroup.TabStop = False
        Me.DigitalInputGroup.Text = " Digital Input "
        '
        'lbl00001
        '
        Me.lbl00001.AutoSize = True
        Me.lbl00001.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl00001.Location = New System.Drawing.Point(62, 57)
        Me.lbl00001.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl00001.Name = "lbl00001"
        Me.lbl00001.Size = New System.Drawing.Size(37, 13)
        Me.lbl00001.TabIndex = 99
        Me.lbl00001.Text = "00001"
        '
        'DiFirstLabel
        '
        Me.DiFirstLabel.AutoSize = True
        Me.DiFirstLabel.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DiFirstLabel.Location = New System.Drawing.Point(67, 39)
        Me.DiFirstLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiFirstLabel.Name = "lblDI0"
        Me.DiFirstLabel.Size = New System.Drawing.Size(23, 12)
        Me.DiFirstLabel.TabIndex = 97
        Me.DiFirstLabel.Text = "DI 0"
        '
        'DiSecondLabel
        '
        Me.DiSecondLabel.AutoSize = True
        Me.DiSecondLabel.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DiSecondLabel.Location = New System.Drawing.Point(28, 39)
        Me.DiSecondLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiSecondLabel.Name = "lblDI1"
        Me.DiSecondLabel.Size = New System.Drawing.Size(23, 12)
        Me.DiSecondLabel.TabIndex = 96
        Me.DiSecondLabel.Text = "DI 1"
        '
        'DiFirstPicture
        '
        Me.DiFirstPicture.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.DiFirstPicture.Location = New System.Drawing.Point(60, 19)
        Me.DiFirstPicture.Name = "picDI0"
        Me.DiFirstPicture.Size = New System.Drawing.Size(38, 35)
        Me.DiFirstPicture.TabIndex = 51
        Me.DiFirstPicture.TabStop = False
        '
        'DiSecondPicture
        '
        Me.DiSecondPicture.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.DiSecondPicture.Location = New System.Drawing.Point(21, 19)
        Me.DiSecondPicture.Name = "picDI1"
        Me.DiSecondPicture.Size = New System.Drawing.Size(38, 35)
        Me.DiSecondPicture.TabIndex = 50
        Me.DiSecondPicture.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(121, 34)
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
        Me.lblHexDI.Location = New System.Drawing.Point(118, 16)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(42, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "(Hex)"
        '
        'lbl00002
        '
        Me.lbl00002.AutoSize = True
        Me.lbl00002.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.lbl00002.Location = New System.Drawing.Point(22, 57)
        Me.lbl00002.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl00002.Name = "lbl00002"
        Me.lbl00002.Size = New System.Drawing.Size(37, 13)
        Me.lbl00002.TabIndex = 98
        Me.lbl00002.Text = "00002"
        '
        'grpBurnoutSignal
        '
        Me.grpBurnoutSignal.Controls.Add(Me.AiChannelLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.AiChannelLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.AiChannelLabel0)
        Me.grpBurnoutSignal.Controls.Add(Me.AiChannelLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut2)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut3)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut0)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut1)
        Me.grpBurnoutSignal.Controls.Add(Me.txtBurnOut)
        Me.grpBurnoutSignal.Controls.Add(Me.lblHexBurnout)
        Me.grpBurnoutSignal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBurnoutSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBurnoutSignal.Location = New System.Drawing.Point(426, 293)
        Me.grpBurnoutSignal.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Name = "grpBurnoutSignal"
        Me.grpBurnoutSignal.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Size = New System.Drawing.Size(273, 74)
        Me.grpBurnoutSignal.TabIndex = 64
        Me.grpBurnoutSignal.TabStop = False
        Me.grpBurnoutSignal.Text = " Burn-out Signal "
        '
        'AiChannelLabel2
        '
        Me.AiChannelLabel2.AutoSize = True
        Me.AiChannelLabel2.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiChannelLabel2.Location = New System.Drawing.Point(68, 40)
        Me.AiChannelLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiChannelLabel2.Name = "lblAI2"
        Me.AiChannelLabel2.Size = New System.Drawing.Size(23, 12)
        Me.AiChannelLabel2.TabIndex = 113
        Me.AiChannelLabel2.Text = "AI2"
        Me.AiChannelLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiChannelLabel3
        '
        Me.AiChannelLabel3.AutoSize = True
        Me.AiChannelLabel3.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiChannelLabel3.Location = New System.Drawing.Point(29, 40)
        Me.AiChannelLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiChannelLabel3.Name = "lblAI3"
        Me.AiChannelLabel3.Size = New System.Drawing.Size(23, 12)
        Me.AiChannelLabel3.TabIndex = 112
        Me.AiChannelLabel3.Text = "AI3"
        Me.AiChannelLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiChannelLabel0
        '
        Me.AiChannelLabel0.AutoSize = True
        Me.AiChannelLabel0.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiChannelLabel0.Location = New System.Drawing.Point(146, 40)
        Me.AiChannelLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiChannelLabel0.Name = "lblAI0"
        Me.AiChannelLabel0.Size = New System.Drawing.Size(23, 12)
        Me.AiChannelLabel0.TabIndex = 111
        Me.AiChannelLabel0.Text = "AI0"
        Me.AiChannelLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiChannelLabel1
        '
        Me.AiChannelLabel1.AutoSize = True
        Me.AiChannelLabel1.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiChannelLabel1.Location = New System.Drawing.Point(107, 40)
        Me.AiChannelLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiChannelLabel1.Name = "lblAI1"
        Me.AiChannelLabel1.Size = New System.Drawing.Size(23, 12)
        Me.AiChannelLabel1.TabIndex = 110
        Me.AiChannelLabel1.Text = "AI1"
        Me.AiChannelLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BurnoutLabel1
        '
        Me.BurnoutLabel1.AutoSize = True
        Me.BurnoutLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutLabel1.Location = New System.Drawing.Point(140, 57)
        Me.BurnoutLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutLabel1.Name = "lbl00065"
        Me.BurnoutLabel1.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutLabel1.TabIndex = 109
        Me.BurnoutLabel1.Text = "00065"
        '
        'BurnoutLabel2
        '
        Me.BurnoutLabel2.AutoSize = True
        Me.BurnoutLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutLabel2.Location = New System.Drawing.Point(101, 57)
        Me.BurnoutLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutLabel2.Name = "lbl00066"
        Me.BurnoutLabel2.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutLabel2.TabIndex = 108
        Me.BurnoutLabel2.Text = "00066"
        '
        'BurnoutLabel3
        '
        Me.BurnoutLabel3.AutoSize = True
        Me.BurnoutLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutLabel3.Location = New System.Drawing.Point(62, 57)
        Me.BurnoutLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutLabel3.Name = "lbl00067"
        Me.BurnoutLabel3.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutLabel3.TabIndex = 107
        Me.BurnoutLabel3.Text = "00067"
        '
        'BurnoutLabel4
        '
        Me.BurnoutLabel4.AutoSize = True
        Me.BurnoutLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutLabel4.Location = New System.Drawing.Point(22, 57)
        Me.BurnoutLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutLabel4.Name = "lbl00068"
        Me.BurnoutLabel4.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutLabel4.TabIndex = 106
        Me.BurnoutLabel4.Text = "00068"
        '
        'picBurnOut2
        '
        Me.picBurnOut2.Image = CType(resources.GetObject("picBurnOut2.Image"), System.Drawing.Image)
        Me.picBurnOut2.Location = New System.Drawing.Point(60, 19)
        Me.picBurnOut2.Name = "picBurnOut2"
        Me.picBurnOut2.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut2.TabIndex = 103
        Me.picBurnOut2.TabStop = False
        '
        'picBurnOut3
        '
        Me.picBurnOut3.Image = CType(resources.GetObject("picBurnOut3.Image"), System.Drawing.Image)
        Me.picBurnOut3.Location = New System.Drawing.Point(21, 19)
        Me.picBurnOut3.Name = "picBurnOut3"
        Me.picBurnOut3.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut3.TabIndex = 102
        Me.picBurnOut3.TabStop = False
        '
        'picBurnOut0
        '
        Me.picBurnOut0.Image = CType(resources.GetObject("picBurnOut0.Image"), System.Drawing.Image)
        Me.picBurnOut0.Location = New System.Drawing.Point(138, 19)
        Me.picBurnOut0.Name = "picBurnOut0"
        Me.picBurnOut0.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut0.TabIndex = 99
        Me.picBurnOut0.TabStop = False
        '
        'picBurnOut1
        '
        Me.picBurnOut1.Image = CType(resources.GetObject("picBurnOut1.Image"), System.Drawing.Image)
        Me.picBurnOut1.Location = New System.Drawing.Point(99, 19)
        Me.picBurnOut1.Name = "picBurnOut1"
        Me.picBurnOut1.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut1.TabIndex = 98
        Me.picBurnOut1.TabStop = False
        '
        'txtBurnOut
        '
        Me.txtBurnOut.Location = New System.Drawing.Point(198, 34)
        Me.txtBurnOut.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBurnOut.Name = "txtBurnOut"
        Me.txtBurnOut.ReadOnly = True
        Me.txtBurnOut.Size = New System.Drawing.Size(50, 21)
        Me.txtBurnOut.TabIndex = 49
        '
        'lblHexBurnout
        '
        Me.lblHexBurnout.AutoSize = True
        Me.lblHexBurnout.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexBurnout.Location = New System.Drawing.Point(195, 16)
        Me.lblHexBurnout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexBurnout.Name = "lblHexBurnout"
        Me.lblHexBurnout.Size = New System.Drawing.Size(42, 15)
        Me.lblHexBurnout.TabIndex = 48
        Me.lblHexBurnout.Text = "(Hex)"
        '
        'AOGroupBox
        '
        Me.AOGroupBox.Controls.Add(Me.AQ1Label)
        Me.AOGroupBox.Controls.Add(Me.AQ0Label)
        Me.AOGroupBox.Controls.Add(Me.txtAQ1)
        Me.AOGroupBox.Controls.Add(Me.txtAQ0)
        Me.AOGroupBox.Controls.Add(Me.Register40018Label)
        Me.AOGroupBox.Controls.Add(Me.Register40017Label)
        Me.AOGroupBox.Controls.Add(Me.AQ1Button)
        Me.AOGroupBox.Controls.Add(Me.AQ0Button)
        Me.AOGroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AOGroupBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AOGroupBox.Location = New System.Drawing.Point(12, 371)
        Me.AOGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.AOGroupBox.Name = "grpAO"
        Me.AOGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.AOGroupBox.Size = New System.Drawing.Size(321, 64)
        Me.AOGroupBox.TabIndex = 62
        Me.AOGroupBox.TabStop = False
        Me.AOGroupBox.Text = " Analog Output "
        '
        'AQ1Label
        '
        Me.AQ1Label.AutoSize = True
        Me.AQ1Label.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ1Label.Location = New System.Drawing.Point(172, 25)
        Me.AQ1Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ1Label.Name = "lblAQ1"
        Me.AQ1Label.Size = New System.Drawing.Size(29, 14)
        Me.AQ1Label.TabIndex = 212
        Me.AQ1Label.Text = "AQ1"
        Me.AQ1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AQ0Label
        '
        Me.AQ0Label.AutoSize = True
        Me.AQ0Label.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ0Label.Location = New System.Drawing.Point(31, 25)
        Me.AQ0Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ0Label.Name = "lblAQ0"
        Me.AQ0Label.Size = New System.Drawing.Size(29, 14)
        Me.AQ0Label.TabIndex = 211
        Me.AQ0Label.Text = "AQ0"
        Me.AQ0Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1
        '
        Me.txtAQ1.Location = New System.Drawing.Point(202, 22)
        Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1.Name = "txtAQ1"
        Me.txtAQ1.ReadOnly = True
        Me.txtAQ1.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ1.TabIndex = 1
        '
        'txtAQ0
        '
        Me.txtAQ0.Location = New System.Drawing.Point(61, 22)
        Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0.Name = "txtAQ0"
        Me.txtAQ0.ReadOnly = True
        Me.txtAQ0.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ0.TabIndex = 0
        '
        'Register40018Label
        '
        Me.Register40018Label.AutoSize = True
        Me.Register40018Label.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Register40018Label.Location = New System.Drawing.Point(210, 45)
        Me.Register40018Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Register40018Label.Name = "lbl40018"
        Me.Register40018Label.Size = New System.Drawing.Size(37, 13)
        Me.Register40018Label.TabIndex = 101
        Me.Register40018Label.Text = "40018"
        '
        'Register40017Label
        '
        Me.Register40017Label.AutoSize = True
        Me.Register40017Label.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Register40017Label.Location = New System.Drawing.Point(69, 45)
        Me.Register40017Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Register40017Label.Name = "lbl40017"
        Me.Register40017Label.Size = New System.Drawing.Size(37, 13)
        Me.Register40017Label.TabIndex = 100
        Me.Register40017Label.Text = "40017"
        '
        'AQ1Button
        '
        Me.AQ1Button.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AQ1Button.Location = New System.Drawing.Point(255, 22)
        Me.AQ1Button.Margin = New System.Windows.Forms.Padding(2)
        Me.AQ1Button.Name = "cmdAQ1"
        Me.AQ1Button.Size = New System.Drawing.Size(21, 21)
        Me.AQ1Button.TabIndex = 97
        Me.AQ1Button.Text = ".."
        Me.AQ1Button.UseVisualStyleBackColor = True
        '
        'AQ0Button
        '
        Me.AQ0Button.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AQ0Button.Location = New System.Drawing.Point(114, 22)
        Me.AQ0Button.Margin = New System.Windows.Forms.Padding(2)
        Me.AQ0Button.Name = "cmdAQ0"
        Me.AQ0Button.Size = New System.Drawing.Size(21, 21)
        Me.AQ0Button.TabIndex = 96
        Me.AQ0Button.Text = ".."
        Me.AQ0Button.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabSettings)
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabWiFi)
        Me.SSTabModule.Controls.Add(Me.TabMisc)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 8)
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
        Me.TabSettings.Controls.Add(Me.CFSGroupBox)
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
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(350, 233)
        Me.cmdUpdatePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePODO.Name = "cmdUpdatePODO"
        Me.cmdUpdatePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePODO.TabIndex = 168
        Me.cmdUpdatePODO.Text = "Update"
        Me.cmdUpdatePODO.UseVisualStyleBackColor = True
        Me.cmdUpdatePODO.Visible = False
        '
        'cmdRestorePODO
        '
        Me.cmdRestorePODO.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestorePODO.Location = New System.Drawing.Point(350, 208)
        Me.cmdRestorePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePODO.Name = "cmdRestorePODO"
        Me.cmdRestorePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestorePODO.TabIndex = 167
        Me.cmdRestorePODO.Text = "Restore"
        Me.cmdRestorePODO.UseVisualStyleBackColor = True
        Me.cmdRestorePODO.Visible = False
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(250, 211)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCFS.TabIndex = 166
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(145, 211)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreCFS.TabIndex = 165
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'grpPODO
        '
        Me.grpPODO.Controls.Add(Me.AQ1POAOLabel)
        Me.grpPODO.Controls.Add(Me.AQ0POAOLabel)
        Me.grpPODO.Controls.Add(Me.txtAQ1POAO)
        Me.grpPODO.Controls.Add(Me.txtAQ0POAO)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.grpPODO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPODO.Location = New System.Drawing.Point(270, 16)
        Me.grpPODO.Name = "grpPODO"
        Me.grpPODO.Size = New System.Drawing.Size(146, 176)
        Me.grpPODO.TabIndex = 158
        Me.grpPODO.TabStop = False
        Me.grpPODO.Text = " Power On Output "
        '
        'AQ1POAOLabel
        '
        Me.AQ1POAOLabel.AutoSize = True
        Me.AQ1POAOLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ1POAOLabel.Location = New System.Drawing.Point(33, 117)
        Me.AQ1POAOLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ1POAOLabel.Name = "lblAQ1POAO"
        Me.AQ1POAOLabel.Size = New System.Drawing.Size(29, 14)
        Me.AQ1POAOLabel.TabIndex = 213
        Me.AQ1POAOLabel.Text = "AQ1"
        Me.AQ1POAOLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AQ0POAOLabel
        '
        Me.AQ0POAOLabel.AutoSize = True
        Me.AQ0POAOLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ0POAOLabel.Location = New System.Drawing.Point(33, 93)
        Me.AQ0POAOLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ0POAOLabel.Name = "lblAQ0POAO"
        Me.AQ0POAOLabel.Size = New System.Drawing.Size(29, 14)
        Me.AQ0POAOLabel.TabIndex = 212
        Me.AQ0POAOLabel.Text = "AQ0"
        Me.AQ0POAOLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(63, 114)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 160
        '
        'txtAQ0POAO
        '
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(63, 90)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 159
        '
        'cmdPowerOnDO0
        '
        Me.cmdPowerOnDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO0.Image = CType(resources.GetObject("cmdPowerOnDO0.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(73, 38)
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
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(34, 38)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 157
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'CFSGroupBox
        '
        Me.CFSGroupBox.Controls.Add(Me.AQ1CFSLabel)
        Me.CFSGroupBox.Controls.Add(Me.AQ0CFSLabel)
        Me.CFSGroupBox.Controls.Add(Me.txtAQ1CFS)
        Me.CFSGroupBox.Controls.Add(Me.txtAQ0CFS)
        Me.CFSGroupBox.Controls.Add(Me.lblmsec)
        Me.CFSGroupBox.Controls.Add(Me.txtTimeoutCFS)
        Me.CFSGroupBox.Controls.Add(Me.lblTimeoutCFS)
        Me.CFSGroupBox.Controls.Add(Me.cmdCommFailSafe0)
        Me.CFSGroupBox.Controls.Add(Me.cmdCommFailSafe1)
        Me.CFSGroupBox.Location = New System.Drawing.Point(37, 16)
        Me.CFSGroupBox.Name = "grpCFS"
        Me.CFSGroupBox.Size = New System.Drawing.Size(207, 176)
        Me.CFSGroupBox.TabIndex = 157
        Me.CFSGroupBox.TabStop = False
        Me.CFSGroupBox.Text = " Comm. Fail Safe "
        '
        'AQ1CFSLabel
        '
        Me.AQ1CFSLabel.AutoSize = True
        Me.AQ1CFSLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ1CFSLabel.Location = New System.Drawing.Point(57, 95)
        Me.AQ1CFSLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ1CFSLabel.Name = "lblAQ1CFS"
        Me.AQ1CFSLabel.Size = New System.Drawing.Size(29, 14)
        Me.AQ1CFSLabel.TabIndex = 211
        Me.AQ1CFSLabel.Text = "AQ1"
        Me.AQ1CFSLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AQ0CFSLabel
        '
        Me.AQ0CFSLabel.AutoSize = True
        Me.AQ0CFSLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.AQ0CFSLabel.Location = New System.Drawing.Point(57, 71)
        Me.AQ0CFSLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AQ0CFSLabel.Name = "lblAQ0CFS"
        Me.AQ0CFSLabel.Size = New System.Drawing.Size(29, 14)
        Me.AQ0CFSLabel.TabIndex = 210
        Me.AQ0CFSLabel.Text = "AQ0"
        Me.AQ0CFSLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(87, 92)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 160
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(87, 68)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 159
        '
        'lblmsec
        '
        Me.lblmsec.AutoSize = True
        Me.lblmsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsec.Location = New System.Drawing.Point(114, 142)
        Me.lblmsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblmsec.Name = "lblmsec"
        Me.lblmsec.Size = New System.Drawing.Size(38, 15)
        Me.lblmsec.TabIndex = 166
        Me.lblmsec.Text = "msec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(58, 139)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 162
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(58, 122)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeoutCFS.TabIndex = 165
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(97, 23)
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
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(58, 23)
        Me.cmdCommFailSafe1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCommFailSafe1.Name = "cmdCommFailSafe1"
        Me.cmdCommFailSafe1.Size = New System.Drawing.Size(40, 37)
        Me.cmdCommFailSafe1.TabIndex = 157
        Me.cmdCommFailSafe1.Text = "DO 1"
        Me.cmdCommFailSafe1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdCommFailSafe1.UseVisualStyleBackColor = True
        '
        'TabTypeCode
        '
        Me.TabTypeCode.BackColor = System.Drawing.SystemColors.Control
        Me.TabTypeCode.Controls.Add(Me.cmdUpdateCodeOutput)
        Me.TabTypeCode.Controls.Add(Me.cmdRestoreCodeOutput)
        Me.TabTypeCode.Controls.Add(Me.grpOutputType)
        Me.TabTypeCode.Controls.Add(Me.grpInputType)
        Me.TabTypeCode.Controls.Add(Me.cmdUpdateCode)
        Me.TabTypeCode.Controls.Add(Me.cmdRestoreCode)
        Me.TabTypeCode.Location = New System.Drawing.Point(4, 23)
        Me.TabTypeCode.Name = "TabTypeCode"
        Me.TabTypeCode.Size = New System.Drawing.Size(452, 255)
        Me.TabTypeCode.TabIndex = 4
        Me.TabTypeCode.Text = "Analog I/O Type Code"
        '
        'cmdUpdateCodeOutput
        '
        Me.cmdUpdateCodeOutput.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCodeOutput.Location = New System.Drawing.Point(349, 224)
        Me.cmdUpdateCodeOutput.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCodeOutput.Name = "cmdUpdateCodeOutput"
        Me.cmdUpdateCodeOutput.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCodeOutput.TabIndex = 163
        Me.cmdUpdateCodeOutput.Text = "Update"
        Me.cmdUpdateCodeOutput.UseVisualStyleBackColor = True
        Me.cmdUpdateCodeOutput.Visible = False
        '
        'cmdRestoreCodeOutput
        '
        Me.cmdRestoreCodeOutput.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCodeOutput.Location = New System.Drawing.Point(349, 196)
        Me.cmdRestoreCodeOutput.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCodeOutput.Name = "cmdRestoreCodeOutput"
        Me.cmdRestoreCodeOutput.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCodeOutput.TabIndex = 162
        Me.cmdRestoreCodeOutput.Text = "Restore"
        Me.cmdRestoreCodeOutput.UseVisualStyleBackColor = True
        Me.cmdRestoreCodeOutput.Visible = False
        '
        'grpOutputType
        '
        Me.grpOutputType.Controls.Add(Me.TCAQ1Label)
        Me.grpOutputType.Controls.Add(Me.TCAQ0Label)
        Me.grpOutputType.Controls.Add(Me.cboCodeOut1)
        Me.grpOutputType.Controls.Add(Me.cboCodeOut0)
        Me.grpOutputType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOutputType.Location = New System.Drawing.Point(239, 16)
        Me.grpOutputType.Name = "grpOutputType"
        Me.grpOutputType.Size = New System.Drawing.Size(159, 180)
        Me.grpOutputType.TabIndex = 161
        Me.grpOutputType.TabStop = False
        Me.grpOutputType.Text = " Output Type Code "
        '
        'TCAQ1Label
        '
        Me.TCAQ1Label.AutoSize = True
        Me.TCAQ1Label.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCAQ1Label.Location = New System.Drawing.Point(31, 68)
        Me.TCAQ1Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TCAQ1Label.Name = "lblTCAQ1"
        Me.TCAQ1Label.Size = New System.Drawing.Size(28, 14)
        Me.TCAQ1Label.TabIndex = 213
        Me.TCAQ1Label.Text = "AQ1"
        Me.TCAQ1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TCAQ0Label
        '
        Me.TCAQ0Label.AutoSize = True
        Me.TCAQ0Label.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCAQ0Label.Location = New System.Drawing.Point(31, 35)
        Me.TCAQ0Label.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TCAQ0Label.Name = "lblTCAQ0"
        Me.TCAQ0Label.Size = New System.Drawing.Size(28, 14)
        Me.TCAQ0Label.TabIndex = 212
        Me.TCAQ0Label.Text = "AQ0"
        Me.TCAQ0Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodeOut1
        '
        Me.cboCodeOut1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut1.FormattingEnabled = True
        Me.cboCodeOut1.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCodeOut1.Location = New System.Drawing.Point(60, 64)
        Me.cboCodeOut1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut1.Name = "cboCodeOut1"
        Me.cboCodeOut1.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut1.TabIndex = 165
        '
        'cboCodeOut0
        '
        Me.cboCodeOut0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut0.FormattingEnabled = True
        Me.cboCodeOut0.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCodeOut0.Location = New System.Drawing.Point(60, 31)
        Me.cboCodeOut0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCodeOut0.Name = "cboCodeOut0"
        Me.cboCodeOut0.Size = New System.Drawing.Size(80, 22)
        Me.cboCodeOut0.TabIndex = 164
        '
        'grpInputType
        '
        Me.grpInputType.Controls.Add(Me.lblTCAI3)
        Me.grpInputType.Controls.Add(Me.lblTCAI2)
        Me.grpInputType.Controls.Add(Me.lblTCAI1)
        Me.grpInputType.Controls.Add(Me.lblTCAI0)
        Me.grpInputType.Controls.Add(Me.cboCode3)
        Me.grpInputType.Controls.Add(Me.cboCode2)
        Me.grpInputType.Controls.Add(Me.cboCode1)
        Me.grpInputType.Controls.Add(Me.cboCode0)
        Me.grpInputType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInputType.Location = New System.Drawing.Point(14, 16)
        Me.grpInputType.Name = "grpInputType"
        Me.grpInputType.Size = New System.Drawing.Size(211, 180)
        Me.grpInputType.TabIndex = 160
        Me.grpInputType.TabStop = False
        Me.grpInputType.Text = " Input Type Code "
        '
        'lblTCAI3
        '
        Me.lblTCAI3.AutoSize = True
        Me.lblTCAI3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI3.Location = New System.Drawing.Point(31, 135)
        Me.lblTCAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI3.Name = "lblTCAI3"
        Me.lblTCAI3.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI3.TabIndex = 217
        Me.lblTCAI3.Text = "AI3"
        Me.lblTCAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI2
        '
        Me.lblTCAI2.AutoSize = True
        Me.lblTCAI2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI2.Location = New System.Drawing.Point(31, 101)
        Me.lblTCAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI2.Name = "lblTCAI2"
        Me.lblTCAI2.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI2.TabIndex = 216
        Me.lblTCAI2.Text = "AI2"
        Me.lblTCAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI1
        '
        Me.lblTCAI1.AutoSize = True
        Me.lblTCAI1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI1.Location = New System.Drawing.Point(31, 68)
        Me.lblTCAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI1.Name = "lblTCAI1"
        Me.lblTCAI1.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI1.TabIndex = 215
        Me.lblTCAI1.Text = "AI1"
        Me.lblTCAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI0
        '
        Me.lblTCAI0.AutoSize = True
        Me.lblTCAI0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI0.Location = New System.Drawing.Point(31, 35)
        Me.lblTCAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI0.Name = "lblTCAI0"
        Me.lblTCAI0.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI0.TabIndex = 214
        Me.lblTCAI0.Text = "AI0"
        Me.lblTCAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCode3
        '
        Me.cboCode3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode3.FormattingEnabled = True
        Me.cboCode3.Items.AddRange(New Object() {"PT-100 α=0.00385", "PT-100 α=0.003916", "PT-1000 α=0.00385", "PT-1000 α=0.003916"})
        Me.cboCode3.Location = New System.Drawing.Point(60, 131)
        Me.cboCode3.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode3.Name = "cboCode3"
        Me.cboCode3.Size = New System.Drawing.Size(132, 22)
        Me.cboCode3.TabIndex = 163
        '
        'cboCode2
        '
        Me.cboCode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode2.FormattingEnabled = True
        Me.cboCode2.Items.AddRange(New Object() {"PT-100 α=0.00385", "PT-100 α=0.003916", "PT-1000 α=0.00385", "PT-1000 α=0.003916"})
        Me.cboCode2.Location = New System.Drawing.Point(60, 97)
        Me.cboCode2.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode2.Name = "cboCode2"
        Me.cboCode2.Size = New System.Drawing.Size(132, 22)
        Me.cboCode2.TabIndex = 162
        '
        'cboCode1
        '
        Me.cboCode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode1.FormattingEnabled = True
        Me.cboCode1.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode1.Location = New System.Drawing.Point(60, 64)
        Me.cboCode1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode1.Name = "cboCode1"
        Me.cboCode1.Size = New System.Drawing.Size(80, 22)
        Me.cboCode1.TabIndex = 161
        '
        'cboCode0
        '
        Me.cboCode0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode0.FormattingEnabled = True
        Me.cboCode0.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode0.Location = New System.Drawing.Point(60, 31)
        Me.cboCode0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode0.Name = "cboCode0"
        Me.cboCode0.Size = New System.Drawing.Size(80, 22)
        Me.cboCode0.TabIndex = 160
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCode.Location = New System.Drawing.Point(228, 211)
        Me.cmdUpdateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCode.Name = "cmdUpdateCode"
        Me.cmdUpdateCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCode.TabIndex = 5
        Me.cmdUpdateCode.Text = "Update"
        Me.cmdUpdateCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreCode
        '
        Me.cmdRestoreCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreCode.Location = New System.Drawing.Point(128, 211)
        Me.cmdRestoreCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCode.Name = "cmdRestoreCode"
        Me.cmdRestoreCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreCode.TabIndex = 4
        Me.cmdRestoreCode.Text = "Restore"
        Me.cmdRestoreCode.UseVisualStyleBackColor = True
        '
        'TabWiFi
        '
        Me.TabWiFi.BackColor = System.Drawing.SystemColors.Control
        Me.TabWiFi.Controls.Add(Me.grpPort)
        Me.TabWiFi.Controls.Add(Me.cmdUpdateWiFi)
        Me.TabWiFi.Controls.Add(Me.cmdRestoreWiFi)
        Me.TabWiFi.Controls.Add(Me.cboProtocolWiFi)
        Me.TabWiFi.Controls.Add(Me.lblProtocolWiFi)
        Me.TabWiFi.Controls.Add(Me.cboMode)
        Me.TabWiFi.Controls.Add(Me.cboPower)
        Me.TabWiFi.Controls.Add(Me.txtID)
        Me.TabWiFi.Controls.Add(Me.lblID)
        Me.TabWiFi.Controls.Add(Me.optUseIP)
        Me.TabWiFi.Controls.Add(Me.optDHCP)
        Me.TabWiFi.Controls.Add(Me.grpIP)
        Me.TabWiFi.Controls.Add(Me.txtMAC)
        Me.TabWiFi.Controls.Add(Me.lblMAC)
        Me.TabWiFi.Controls.Add(Me.cboChannel)
        Me.TabWiFi.Controls.Add(Me.txtPassword)
        Me.TabWiFi.Controls.Add(Me.txtSSID)
        Me.TabWiFi.Controls.Add(Me.chkEncryption)
        Me.TabWiFi.Controls.Add(Me.lblPower)
        Me.TabWiFi.Controls.Add(Me.lblChannel)
        Me.TabWiFi.Controls.Add(Me.lblPassword)
        Me.TabWiFi.Controls.Add(Me.lblSSID)
        Me.TabWiFi.Controls.Add(Me.lblMode)
        Me.TabWiFi.Controls.Add(Me.lblTip)
        Me.TabWiFi.Location = New System.Drawing.Point(4, 23)
        Me.TabWiFi.Name = "TabWiFi"
        Me.TabWiFi.Size = New System.Drawing.Size(452, 255)
        Me.TabWiFi.TabIndex = 5
        Me.TabWiFi.Text = " WiFi Settings"
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtRPort)
        Me.grpPort.Controls.Add(Me.lblRPort)
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(255, 146)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(166, 65)
        Me.grpPort.TabIndex = 24
        Me.grpPort.TabStop = False
        Me.grpPort.Text = " Port "
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(80, 38)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(51, 20)
        Me.txtRPort.TabIndex = 26
        '
        'lblRPort
        '
        Me.lblRPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRPort.Location = New System.Drawing.Point(10, 41)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(70, 15)
        Me.lblRPort.TabIndex = 113
        Me.lblRPort.Text = "Remote"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(80, 14)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(51, 20)
        Me.txtLPort.TabIndex = 25
        '
        'lblLPort
        '
        Me.lblLPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLPort.Location = New System.Drawing.Point(10, 17)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(70, 15)
        Me.lblLPort.TabIndex = 107
        Me.lblLPort.Text = "Local"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateWiFi
        '
        Me.cmdUpdateWiFi.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateWiFi.Location = New System.Drawing.Point(346, 219)
        Me.cmdUpdateWiFi.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateWiFi.Name = "cmdUpdateWiFi"
        Me.cmdUpdateWiFi.Size = New System.Drawing.Size(56, 25)
        Me.cmdUpdateWiFi.TabIndex = 28
        Me.cmdUpdateWiFi.Text = "Update"
        Me.cmdUpdateWiFi.UseVisualStyleBackColor = True
        '
        'cmdRestoreWiFi
        '
        Me.cmdRestoreWiFi.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreWiFi.Location = New System.Drawing.Point(271, 219)
        Me.cmdRestoreWiFi.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreWiFi.Name = "cmdRestoreWiFi"
        Me.cmdRestoreWiFi.Size = New System.Drawing.Size(56, 25)
        Me.cmdRestoreWiFi.TabIndex = 27
        Me.cmdRestoreWiFi.Text = "Restore"
        Me.cmdRestoreWiFi.UseVisualStyleBackColor = True
        '
        'cboProtocolWiFi
        '
        Me.cboProtocolWiFi.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboProtocolWiFi.FormattingEnabled = True
        Me.cboProtocolWiFi.Items.AddRange(New Object() {"Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"})
        Me.cboProtocolWiFi.Location = New System.Drawing.Point(65, 93)
        Me.cboProtocolWiFi.Name = "cboProtocolWiFi"
        Me.cboProtocolWiFi.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolWiFi.TabIndex = 7
        '
        'lblProtocolWiFi
        '
        Me.lblProtocolWiFi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblProtocolWiFi.Location = New System.Drawing.Point(6, 96)
        Me.lblProtocolWiFi.Name = "lblProtocolWiFi"
        Me.lblProtocolWiFi.Size = New System.Drawing.Size(60, 15)
        Me.lblProtocolWiFi.TabIndex = 227
        Me.lblProtocolWiFi.Text = "Protocol"
        Me.lblProtocolWiFi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMode
        '
        Me.cboMode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"AP", "Remote"})
        Me.cboMode.Location = New System.Drawing.Point(65, 11)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(80, 22)
        Me.cboMode.TabIndex = 0
        '
        'cboPower
        '
        Me.cboPower.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboPower.FormattingEnabled = True
        Me.cboPower.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboPower.Location = New System.Drawing.Point(368, 64)
        Me.cboPower.Name = "cboPower"
        Me.cboPower.Size = New System.Drawing.Size(70, 22)
        Me.cboPower.TabIndex = 6
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(368, 12)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 2
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(312, 15)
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
        Me.optUseIP.Location = New System.Drawing.Point(36, 143)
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
        Me.optDHCP.Location = New System.Drawing.Point(36, 123)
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
        Me.grpIP.Controls.Add(Me.lblGateway)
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
        Me.grpIP.Controls.Add(Me.lblIP)
        Me.grpIP.Controls.Add(Me.txtIP)
        Me.grpIP.Controls.Add(Me.TextBox6)
        Me.grpIP.Location = New System.Drawing.Point(25, 146)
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
        'lblGateway
        '
        Me.lblGateway.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblGateway.Location = New System.Drawing.Point(12, 71)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(54, 15)
        Me.lblGateway.TabIndex = 259
        Me.lblGateway.Text = "Gateway"
        Me.lblGateway.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.txtMAC.Location = New System.Drawing.Point(318, 93)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 8
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(240, 96)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(79, 15)
        Me.lblMAC.TabIndex = 220
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboChannel
        '
        Me.cboChannel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboChannel.FormattingEnabled = True
        Me.cboChannel.Items.AddRange(New Object() {"Auto", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13"})
        Me.cboChannel.Location = New System.Drawing.Point(368, 38)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(70, 22)
        Me.cboChannel.TabIndex = 4
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(65, 65)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(165, 20)
        Me.txtPassword.TabIndex = 5
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(65, 39)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(165, 20)
        Me.txtSSID.TabIndex = 3
        '
        'chkEncryption
        '
        Me.chkEncryption.AutoSize = True
        Me.chkEncryption.Location = New System.Drawing.Point(184, 13)
        Me.chkEncryption.Name = "chkEncryption"
        Me.chkEncryption.Size = New System.Drawing.Size(77, 18)
        Me.chkEncryption.TabIndex = 1
        Me.chkEncryption.Text = "Encryption"
        Me.chkEncryption.UseVisualStyleBackColor = True
        '
        'lblPower
        '
        Me.lblPower.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPower.Location = New System.Drawing.Point(312, 68)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(57, 15)
        Me.lblPower.TabIndex = 119
        Me.lblPower.Text = "Tx Power"
        Me.lblPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannel
        '
        Me.lblChannel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChannel.Location = New System.Drawing.Point(312, 42)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.Size = New System.Drawing.Size(57, 15)
        Me.lblChannel.TabIndex = 118
        Me.lblChannel.Text = "Channel"
        Me.lblChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(6, 68)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(60, 15)
        Me.lblPassword.TabIndex = 117
        Me.lblPassword.Text = "Password"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(6, 42)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(60, 15)
        Me.lblSSID.TabIndex = 116
        Me.lblSSID.Text = "SSID"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMode
        '
        Me.lblMode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMode.Location = New System.Drawing.Point(6, 15)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(60, 15)
        Me.lblMode.TabIndex = 115
        Me.lblMode.Text = "Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTip
        '
        Me.lblTip.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTip.Location = New System.Drawing.Point(229, 68)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(79, 15)
        Me.lblTip.TabIndex = 228
        Me.lblTip.Text = "(0~9,a~z,A~Z)"
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.cmdUpdateMisc)
        Me.TabMisc.Controls.Add(Me.cmdRestoreMisc)
        Me.TabMisc.Controls.Add(Me.grpAIOffset)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(452, 255)
        Me.TabMisc.TabIndex = 6
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(242, 185)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 213
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(151, 185)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 212
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'grpAIOffset
        '
        Me.grpAIOffset.Controls.Add(Me.lblMisceCalibration)
        Me.grpAIOffset.Controls.Add(Me.lblDeg3)
        Me.grpAIOffset.Controls.Add(Me.lblDeg1)
        Me.grpAIOffset.Controls.Add(Me.lblDeg2)
        Me.grpAIOffset.Controls.Add(Me.lblDeg0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset2)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI2)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset3)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI3)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset0)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset1)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI1)
        Me.grpAIOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAIOffset.Location = New System.Drawing.Point(92, 45)
        Me.grpAIOffset.Name = "grpAIOffset"
        Me.grpAIOffset.Size = New System.Drawing.Size(269, 114)
        Me.grpAIOffset.TabIndex = 214
        Me.grpAIOffset.TabStop = False
        Me.grpAIOffset.Text = " Analog Input Offset Value "
        '
        'lblMisceCalibration
        '
        Me.lblMisceCalibration.AutoSize = True
        Me.lblMisceCalibration.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblMisceCalibration.Location = New System.Drawing.Point(60, 22)
        Me.lblMisceCalibration.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisceCalibration.Name = "lblMisceCalibration"
        Me.lblMisceCalibration.Size = New System.Drawing.Size(140, 14)
        Me.lblMisceCalibration.TabIndex = 208
        Me.lblMisceCalibration.Text = "Calibration Point 20mA/25°C"
        '
        'lblDeg3
        '
        Me.lblDeg3.AutoSize = True
        Me.lblDeg3.Location = New System.Drawing.Point(223, 77)
        Me.lblDeg3.Name = "lblDeg3"
        Me.lblDeg3.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg3.TabIndex = 204
        Me.lblDeg3.Text = "°C"
        '
        'lblDeg1
        '
        Me.lblDeg1.AutoSize = True
        Me.lblDeg1.Location = New System.Drawing.Point(223, 50)
        Me.lblDeg1.Name = "lblDeg1"
        Me.lblDeg1.Size = New System.Drawing.Size(28, 14)
        Me.lblDeg1.TabIndex = 203
        Me.lblDeg1.Text = "step"
        '
        'lblDeg2
        '
        Me.lblDeg2.AutoSize = True
        Me.lblDeg2.Location = New System.Drawing.Point(101, 77)
        Me.lblDeg2.Name = "lblDeg2"
        Me.lblDeg2.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg2.TabIndex = 200
        Me.lblDeg2.Text = "°C"
        '
        'lblDeg0
        '
        Me.lblDeg0.AutoSize = True
        Me.lblDeg0.Location = New System.Drawing.Point(101, 50)
        Me.lblDeg0.Name = "lblDeg0"
        Me.lblDeg0.Size = New System.Drawing.Size(28, 14)
        Me.lblDeg0.TabIndex = 199
        Me.lblDeg0.Text = "step"
        '
        'txtAIOffset2
        '
        Me.txtAIOffset2.Location = New System.Drawing.Point(51, 74)
        Me.txtAIOffset2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset2.MaxLength = 8
        Me.txtAIOffset2.Name = "txtAIOffset2"
        Me.txtAIOffset2.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset2.TabIndex = 4
        '
        'lblMisAI2
        '
        Me.lblMisAI2.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI2.Location = New System.Drawing.Point(23, 77)
        Me.lblMisAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI2.Name = "lblMisAI2"
        Me.lblMisAI2.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI2.TabIndex = 194
        Me.lblMisAI2.Text = "AI2"
        Me.lblMisAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset3
        '
        Me.txtAIOffset3.Location = New System.Drawing.Point(173, 74)
        Me.txtAIOffset3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset3.MaxLength = 8
        Me.txtAIOffset3.Name = "txtAIOffset3"
        Me.txtAIOffset3.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset3.TabIndex = 5
        '
        'lblMisAI3
        '
        Me.lblMisAI3.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI3.Location = New System.Drawing.Point(145, 77)
        Me.lblMisAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI3.Name = "lblMisAI3"
        Me.lblMisAI3.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI3.TabIndex = 193
        Me.lblMisAI3.Text = "AI3"
        Me.lblMisAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset0
        '
        Me.txtAIOffset0.Location = New System.Drawing.Point(51, 47)
        Me.txtAIOffset0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset0.MaxLength = 8
        Me.txtAIOffset0.Name = "txtAIOffset0"
        Me.txtAIOffset0.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset0.TabIndex = 2
        '
        'lblMisAI0
        '
        Me.lblMisAI0.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI0.Location = New System.Drawing.Point(23, 50)
        Me.lblMisAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI0.Name = "lblMisAI0"
        Me.lblMisAI0.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI0.TabIndex = 188
        Me.lblMisAI0.Text = "AI0"
        Me.lblMisAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset1
        '
        Me.txtAIOffset1.Location = New System.Drawing.Point(173, 47)
        Me.txtAIOffset1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset1.MaxLength = 8
        Me.txtAIOffset1.Name = "txtAIOffset1"
        Me.txtAIOffset1.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset1.TabIndex = 3
        '
        'lblMisAI1
        '
        Me.lblMisAI1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI1.Location = New System.Drawing.Point(145, 50)
        Me.lblMisAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI1.Name = "lblMisAI1"
        Me.lblMisAI1.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI1.TabIndex = 186
        Me.lblMisAI1.Text = "AI1"
        Me.lblMisAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.lblms)
        Me.grpARModules.Controls.Add(Me.txtTimeout)
        Me.grpARModules.Controls.Add(Me.lblTimeout)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
        Me.grpARModules.Controls.Add(Me.lblSN)
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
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
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 8)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(256, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1213 Modbus "
        '
        'lblms
        '
        Me.lblms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblms.Location = New System.Drawing.Point(187, 195)
        Me.lblms.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblms.Name = "lblms"
        Me.lblms.Size = New System.Drawing.Size(26, 15)
        Me.lblms.TabIndex = 72
        Me.lblms.Text = "ms"
        Me.lblms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(96, 192)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 5
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(89, 21)
        Me.txtTimeout.TabIndex = 70
        Me.txtTimeout.Text = "0"
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(24, 194)
        Me.lblTimeout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(71, 15)
        Me.lblTimeout.TabIndex = 71
        Me.lblTimeout.Text = "Timeout :"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(41, 251)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 68
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(7, 251)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 69
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(96, 107)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(24, 110)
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
        Me.cmdUp.Location = New System.Drawing.Point(210, 20)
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
        Me.cmdDown.Location = New System.Drawing.Point(210, 32)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(168, 21)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(150, 217)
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
        Me.lblFirmware.Location = New System.Drawing.Point(24, 224)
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
        Me.txtVer.Location = New System.Drawing.Point(96, 221)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(96, 163)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(24, 166)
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
        Me.cboStopBits.Location = New System.Drawing.Point(96, 134)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(24, 137)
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
        Me.cboParity.Location = New System.Drawing.Point(96, 77)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(24, 81)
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
        Me.cboBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200", "230400", "460800", "921600"})
        Me.cboBaudRate.Location = New System.Drawing.Point(96, 48)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(140, 24)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(75, 24)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(103, 21)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(24, 52)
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
        Me.lblStation.Location = New System.Drawing.Point(24, 24)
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
        'WiFiSettingsForm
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
        Me.Name = "frm1213"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalog1.ResumeLayout(False)
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog2.ResumeLayout(False)
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog3.ResumeLayout(False)
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DigitalOutputGroup.ResumeLayout(False)
        Me.DigitalOutputGroup.PerformLayout()
        Me.DigitalInputGroup.ResumeLayout(False)
        Me.DigitalInputGroup.PerformLayout()
        CType(Me.DiFirstPicture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiSecondPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBurnoutSignal.ResumeLayout(False)
        Me.grpBurnoutSignal.PerformLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AOGroupBox.ResumeLayout(False)
        Me.AOGroupBox.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.grpPODO.ResumeLayout(False)
        Me.grpPODO.PerformLayout()
        Me.CFSGroupBox.ResumeLayout(False)
        Me.CFSGroupBox.PerformLayout()
        Me.TabTypeCode.ResumeLayout(False)
        Me.grpOutputType.ResumeLayout(False)
        Me.grpOutputType.PerformLayout()
        Me.grpInputType.ResumeLayout(False)
        Me.grpInputType.PerformLayout()
        Me.TabWiFi.ResumeLayout(False)
        Me.TabWiFi.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.TabMisc.ResumeLayout(False)
        Me.grpAIOffset.ResumeLayout(False)
        Me.grpAIOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
