Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleConfigForm))
        Me.picModule = New System.Windows.Forms.Panel
        Me.SSTabAnalog = New System.Windows.Forms.TabControl
        Me.TabAnalog1 = New System.Windows.Forms.TabPage
        Me.GridAI1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabAnalog2 = New System.Windows.Forms.TabPage
        Me.GridAI2 = New System.Windows.Forms.DataGridView
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabAnalog3 = New System.Windows.Forms.TabPage
        Me.GridAI3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn65 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn66 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn67 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn68 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn69 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn70 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn71 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn72 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AoGroup = New System.Windows.Forms.GroupBox
        Me.lblAQ1 = New System.Windows.Forms.Label
        Me.lblAQ0 = New System.Windows.Forms.Label
        Me.txtAQ1 = New System.Windows.Forms.TextBox
        Me.txtAQ0 = New System.Windows.Forms.TextBox
        Me.AnalogOutputLabel2 = New System.Windows.Forms.Label
        Me.AnalogOutputLabel1 = New System.Windows.Forms.Label
        Me.cmdAQ1 = New System.Windows.Forms.Button
        Me.cmdAQ0 = New System.Windows.Forms.Button
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.DiGroup = New System.Windows.Forms.GroupBox
        Me.InfoLabel1 = New System.Windows.Forms.Label
        Me.DigitalInputLabel0 = New System.Windows.Forms.Label
        Me.DigitalInputLabel1 = New System.Windows.Forms.Label
        Me.DigitalInputPicture0 = New System.Windows.Forms.PictureBox
        Me.DigitalInputPicture1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.InfoLabel2 = New System.Windows.Forms.Label
        Me.grpBurnoutSignal = New System.Windows.Forms.GroupBox
        Me.BurnoutSignalLabel1 = New System.Windows.Forms.Label
        Me.BurnoutSignalLabel2 = New System.Windows.Forms.Label
        Me.BurnoutSignalLabel3 = New System.Windows.Forms.Label
        Me.BurnoutSignalLabel4 = New System.Windows.Forms.Label
        Me.AnalogInputLabel2 = New System.Windows.Forms.Label
        Me.AnalogInputLabel3 = New System.Windows.Forms.Label
        Me.picBurnOut2 = New System.Windows.Forms.PictureBox
        Me.picBurnOut3 = New System.Windows.Forms.PictureBox
        Me.AnalogInputLabel0 = New System.Windows.Forms.Label
        Me.AnalogInputLabel1 = New System.Windows.Forms.Label
        Me.picBurnOut0 = New System.Windows.Forms.PictureBox
        Me.picBurnOut1 = New System.Windows.Forms.PictureBox
        Me.txtBurnOut = New System.Windows.Forms.TextBox
        Me.lblHexBurnout = New System.Windows.Forms.Label
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabSettings = New System.Windows.Forms.TabPage
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.grpPODO = New System.Windows.Forms.GroupBox
        Me.lblAQ1POAO = New System.Windows.Forms.Label
        Me.lblAQ0POAO = New System.Windows.Forms.Label
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox
        Me.grpCFS = New System.Windows.Forms.GroupBox
        Me.lblAQ1CFS = New System.Windows.Forms.Label
        Me.lblAQ0CFS = New System.Windows.Forms.Label
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox
        Me.lblmsec = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.TabTypeCode = New System.Windows.Forms.TabPage
        Me.cmdUpdateCodeOutput = New System.Windows.Forms.Button
        Me.cmdRestoreCodeOutput = New System.Windows.Forms.Button
        Me.grpOutputType = New System.Windows.Forms.GroupBox
        Me.lblTCAQ1 = New System.Windows.Forms.Label
        Me.lblTCAQ0 = New System.Windows.Forms.Label
        Me.cboCodeOut1 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut0 = New System.Windows.Forms.ComboBox
        Me.grpInputType = New System.Windows.Forms.GroupBox
        Me.lblTCAI3 = New System.Windows.Forms.Label
        Me.lblTCAI2 = New System.Windows.Forms.Label
        Me.lblTCAI1 = New System.Windows.Forms.Label
        Me.lblTCAI0 = New System.Windows.Forms.Label
        Me.cboCode3 = New System.Windows.Forms.ComboBox
        Me.cboCode2 = New System.Windows.Forms.ComboBox
        Me.cboCode1 = New System.Windows.Forms.ComboBox
        Me.cboCode0 = New System.Windows.Forms.ComboBox
        Me.cmdUpdateCode = New System.Windows.Forms.Button
        Me.cmdRestoreCode = New System.Windows.Forms.Button
        Me.TabEthernet = New System.Windows.Forms.TabPage
        Me.txtSSID = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblAutoSec = New System.Windows.Forms.Label
        Me.lblAuto = New System.Windows.Forms.Label
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.txtAuto = New System.Windows.Forms.TextBox
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.lnkToIP = New System.Windows.Forms.LinkLabel
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblSSID = New System.Windows.Forms.Label
        Me.grpPort = New System.Windows.Forms.GroupBox
        Me.txtLPort = New System.Windows.Forms.TextBox
        Me.lblLPort = New System.Windows.Forms.Label
        Me.cmdUpdateEthernet = New System.Windows.Forms.Button
        Me.cmdRestoreEthernet = New System.Windows.Forms.Button
        Me.cboProtocolEthernet = New System.Windows.Forms.ComboBox
        Me.lblProtocolEthernet = New System.Windows.Forms.Label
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
        Me.lblGateway = New System.Windows.Forms.Label
        Me.txtMask4 = New System.Windows.Forms.TextBox
        Me.txtMask3 = New System.Windows.Forms.TextBox
        Me.txtMask2 = New System.Windows.Forms.TextBox
        Me.lblM3 = New System.Windows.Forms.Label
        Me.lblM2 = New System.Windows.Forms.Label
        Me.txtMask1 = New System.Windows.Forms.TextBox
        Me.lblM1 = New System.Windows.Forms.Label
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
        Me.grpAQAlias = New System.Windows.Forms.GroupBox
        Me.txtAQAlias1 = New System.Windows.Forms.TextBox
        Me.lblAAQ1 = New System.Windows.Forms.Label
        Me.txtAQAlias0 = New System.Windows.Forms.TextBox
        Me.lblAAQ0 = New System.Windows.Forms.Label
        Me.grpDIAlias = New System.Windows.Forms.GroupBox
        Me.txtDI1 = New System.Windows.Forms.TextBox
        Me.lblADI1 = New System.Windows.Forms.Label
        Me.txtDI0 = New System.Windows.Forms.TextBox
        Me.lblADI0 = New System.Windows.Forms.Label
        Me.grpAIAlias = New System.Windows.Forms.GroupBox
        Me.txtAIAlias0 = New System.Windows.Forms.TextBox
        Me.lblAAI0 = New System.Windows.Forms.Label
        Me.txtAIAlias1 = New System.Windows.Forms.TextBox
        Me.lblAAI1 = New System.Windows.Forms.Label
        Me.txtAIAlias2 = New System.Windows.Forms.TextBox
        Me.lblAAI2 = New System.Windows.Forms.Label
        Me.txtAIAlias3 = New System.Windows.Forms.TextBox
        Me.lblAAI3 = New System.Windows.Forms.Label
        Me.cmdRestoreAlias = New System.Windows.Forms.Button
        Me.cmdUpdateAlias = New System.Windows.Forms.Button
        Me.TabMisc = New System.Windows.Forms.TabPage
        Me.cmdUpdateMisc = New System.Windows.Forms.Button
        Me.cmdRestoreMisc = New System.Windows.Forms.Button
        Me.grpAIOffset = New System.Windows.Forms.GroupBox
        Me.lblMisceCalibration = New System.Windows.Forms.Label
        Me.DegreeLabel3 = New System.Windows.Forms.Label
        Me.DegreeLabel1 = New System.Windows.Forms.Label
        Me.DegreeLabel2 = New System.Windows.Forms.Label
        Me.DegreeLabel0 = New System.Windows.Forms.Label
        Me.txtAIOffset2 = New System.Windows.Forms.TextBox
        Me.MiscAiLabel2 = New System.Windows.Forms.Label
        Me.txtAIOffset3 = New System.Windows.Forms.TextBox
        Me.MiscAiLabel3 = New System.Windows.Forms.Label
        Me.txtAIOffset0 = New System.Windows.Forms.TextBox
        Me.MiscAiLabel0 = New System.Windows.Forms.Label
        Me.txtAIOffset1 = New System.Windows.Forms.TextBox
        Me.MiscAiLabel1 = New System.Windows.Forms.Label
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.txtStopBit = New System.Windows.Forms.TextBox
        Me.lblStopBit = New System.Windows.Forms.Label
        Me.txtProtocol = New System.Windows.Forms.TextBox
        Me.txtDataBit = New System.Windows.Forms.TextBox
        Me.txtParity = New System.Windows.Forms.TextBox
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.txtBaudRate = New System.Windows.Forms.TextBox
        Me.lblProtocol = New System.Windows.Forms.Label
        Me.lblDataBit = New System.Windows.Forms.Label
        Me.lblParity = New System.Windows.Forms.Label
        Me.lblDec = New System.Windows.Forms.Label
        Me.lblHex = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblStation = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalog1.SuspendLayout()
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog2.SuspendLayout()
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog3.SuspendLayout()
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AoGroup.SuspendLayout()
        Me.DiGroup.SuspendLayout()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBurnoutSignal.SuspendLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabModule.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.grpPODO.SuspendLayout()
        Me.grpCFS.SuspendLayout()
        Me.TabTypeCode.SuspendLayout()
        Me.grpOutputType.SuspendLayout()
        Me.grpInputType.SuspendLayout()
        Me.TabEthernet.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.TabAlias.SuspendLayout()
        Me.grpAQAlias.SuspendLayout()
        Me.grpDIAlias.SuspendLayout()
        Me.grpAIAlias.SuspendLayout()
        Me.TabMisc.SuspendLayout()
        Me.grpAIOffset.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTabAnalog)
        Me.picModule.Controls.Add(Me.AoGroup)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.DiGroup)
        Me.picModule.Controls.Add(Me.grpBurnoutSignal)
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
        Me.SSTabAnalog.TabIndex = 70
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
        Me.ToolTip1.SetToolTip(Me.GridAI1, "Modbus address")
        '
        'Column1
        '
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle39
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 65
        '
        'Column2
        '
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle40
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle41
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle42
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle43
        Me.Column5.HeaderText = "40113"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 65
        '
        'Column6
        '
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle44
        Me.Column6.HeaderText = "  "
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle45
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle46
        Me.Column8.HeaderText = "  "
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 26
        '
        'Column9
        '
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle47
        Me.Column9.HeaderText = "40145"
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 65
        '
        'Column10
        '
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle48
        Me.Column10.HeaderText = "  "
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 26
        '
        'Column11
        '
        DataGridViewCellStyle49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle49
        Me.Column11.HeaderText = "40161"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 65
        '
        'Column12
        '
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle37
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
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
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
        Me.ToolTip1.SetToolTip(Me.GridAI2, "Modbus address")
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
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn17.HeaderText = "40673"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle27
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
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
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
        Me.ToolTip1.SetToolTip(Me.GridAI3, "Modbus address")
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
        'AoGroup
        '
        Me.AoGroup.Controls.Add(Me.lblAQ1)
        Me.AoGroup.Controls.Add(Me.lblAQ0)
        Me.AoGroup.Controls.Add(Me.txtAQ1)
        Me.AoGroup.Controls.Add(Me.txtAQ0)
        Me.AoGroup.Controls.Add(Me.AnalogOutputLabel2)
        Me.AoGroup.Controls.Add(Me.AnalogOutputLabel1)
        Me.AoGroup.Controls.Add(Me.cmdAQ1)
        Me.AoGroup.Controls.Add(Me.cmdAQ0)
        Me.AoGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AoGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AoGroup.Location = New System.Drawing.Point(12, 371)
        Me.AoGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.AoGroup.Name = "AoGroup"
        Me.AoGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.AoGroup.Size = New System.Drawing.Size(321, 64)
        Me.AoGroup.TabIndex = 67
        Me.AoGroup.TabStop = False
        Me.AoGroup.Text = " Analog Output "
        '
        'lblAQ1
        '
        Me.lblAQ1.AutoSize = True
        Me.lblAQ1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1.Location = New System.Drawing.Point(173, 25)
        Me.lblAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1.Name = "lblAQ1"
        Me.lblAQ1.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1.TabIndex = 210
        Me.lblAQ1.Text = "AQ1"
        Me.lblAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0
        '
        Me.lblAQ0.AutoSize = True
        Me.lblAQ0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0.Location = New System.Drawing.Point(31, 25)
        Me.lblAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0.Name = "lblAQ0"
        Me.lblAQ0.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0.TabIndex = 209
        Me.lblAQ0.Text = "AQ0"
        Me.lblAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'AnalogOutputLabel2
        '
        Me.AnalogOutputLabel2.AutoSize = True
        Me.AnalogOutputLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.AnalogOutputLabel2.Location = New System.Drawing.Point(210, 45)
        Me.AnalogOutputLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel2.Name = "AnalogOutputLabel2"
        Me.AnalogOutputLabel2.Size = New System.Drawing.Size(37, 13)
        Me.AnalogOutputLabel2.TabIndex = 101
        Me.AnalogOutputLabel2.Text = "40018"
        Me.ToolTip1.SetToolTip(Me.AnalogOutputLabel2, "Modbus address")
        '
        'AnalogOutputLabel1
        '
        Me.AnalogOutputLabel1.AutoSize = True
        Me.AnalogOutputLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.AnalogOutputLabel1.Location = New System.Drawing.Point(69, 45)
        Me.AnalogOutputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogOutputLabel1.Name = "AnalogOutputLabel1"
        Me.AnalogOutputLabel1.Size = New System.Drawing.Size(37, 13)
        Me.AnalogOutputLabel1.TabIndex = 100
        Me.AnalogOutputLabel1.Text = "40017"
        Me.ToolTip1.SetToolTip(Me.AnalogOutputLabel1, "Modbus address")
        '
        'cmdAQ1
        '
        Me.cmdAQ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1.Location = New System.Drawing.Point(255, 22)
        Me.cmdAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1.Name = "cmdAQ1"
        Me.cmdAQ1.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1.TabIndex = 97
        Me.cmdAQ1.Text = ".."
        Me.cmdAQ1.UseVisualStyleBackColor = True
        '
        'cmdAQ0
        '
        Me.cmdAQ0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0.Location = New System.Drawing.Point(114, 22)
        Me.cmdAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0.Name = "cmdAQ0"
        Me.cmdAQ0.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0.TabIndex = 96
        Me.cmdAQ0.Text = ".."
        Me.cmdAQ0.UseVisualStyleBackColor = True
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(741, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'DiGroup
        '
        Me.DiGroup.Controls.Add(Me.InfoLabel1)
        Me.DiGroup.Controls.Add(Me.DigitalInputLabel0)
        Me.DiGroup.Controls.Add(Me.DigitalInputLabel1)
        Me.DiGroup.Controls.Add(Me.DigitalInputPicture0)
        Me.DiGroup.Controls.Add(Me.DigitalInputPicture1)
        Me.DiGroup.Controls.Add(Me.txtDI)
        Me.DiGroup.Controls.Add(Me.lblHexDI)
        Me.DiGroup.Controls.Add(Me.InfoLabel2)
        Me.DiGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DiGroup.Location = New System.Drawing.Point(12, 293)
        Me.DiGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DiGroup.Name = "DiGroup"
        Me.DiGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DiGroup.Size = New System.Drawing.Size(195, 74)
        Me.DiGroup.TabIndex = 27
        Me.DiGroup.TabStop = False
        Me.DiGroup.Text = " Digital Input "
        '
        'InfoLabel1
        '
        Me.InfoLabel1.AutoSize = True
        Me.InfoLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.InfoLabel1.Location = New System.Drawing.Point(62, 57)
        Me.InfoLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.InfoLabel1.Name = "InfoLabel1"
        Me.InfoLabel1.Size = New System.Drawing.Size(37, 13)
        Me.InfoLabel1.TabIndex = 99
        Me.InfoLabel1.Text = "00001"
        Me.ToolTip1.SetToolTip(Me.InfoLabel1, "Modbus address")
        '
        'DigitalInputLabel0
        '
        Me.DigitalInputLabel0.AutoSize = True
        Me.DigitalInputLabel0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel0.Location = New System.Drawing.Point(67, 39)
        Me.DigitalInputLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel0.Name = "DigitalInputLabel0"
        Me.DigitalInputLabel0.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel0.TabIndex = 97
        Me.DigitalInputLabel0.Text = "DI 0"
        '
        'DigitalInputLabel1
        '
        Me.DigitalInputLabel1.AutoSize = True
        Me.DigitalInputLabel1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.DigitalInputLabel1.Location = New System.Drawing.Point(28, 39)
        Me.DigitalInputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DigitalInputLabel1.Name = "DigitalInputLabel1"
        Me.DigitalInputLabel1.Size = New System.Drawing.Size(23, 12)
        Me.DigitalInputLabel1.TabIndex = 96
        Me.DigitalInputLabel1.Text = "DI 1"
        '
        'DigitalInputPicture0
        '
        Me.DigitalInputPicture0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.DigitalInputPicture0.Location = New System.Drawing.Point(60, 19)
        Me.DigitalInputPicture0.Name = "DigitalInputPicture0"
        Me.DigitalInputPicture0.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture0.TabIndex = 51
        Me.DigitalInputPicture0.TabStop = False
        '
        'DigitalInputPicture1
        '
        Me.DigitalInputPicture1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.DigitalInputPicture1.Location = New System.Drawing.Point(21, 19)
        Me.DigitalInputPicture1.Name = "DigitalInputPicture1"
        Me.DigitalInputPicture1.Size = New System.Drawing.Size(38, 35)
        Me.DigitalInputPicture1.TabIndex = 50
        Me.DigitalInputPicture1.TabStop = False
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
        'InfoLabel2
        '
        Me.InfoLabel2.AutoSize = True
        Me.InfoLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.InfoLabel2.Location = New System.Drawing.Point(22, 57)
        Me.InfoLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.InfoLabel2.Name = "InfoLabel2"
        Me.InfoLabel2.Size = New System.Drawing.Size(37, 13)
        Me.InfoLabel2.TabIndex = 98
        Me.InfoLabel2.Text = "00002"
        Me.ToolTip1.SetToolTip(Me.InfoLabel2, "Modbus address")
        '
        'grpBurnoutSignal
        '
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutSignalLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutSignalLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutSignalLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutSignalLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.AnalogInputLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.AnalogInputLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut2)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut3)
        Me.grpBurnoutSignal.Controls.Add(Me.AnalogInputLabel0)
        Me.grpBurnoutSignal.Controls.Add(Me.AnalogInputLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut0)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut1)
        Me.grpBurnoutSignal.Controls.Add(Me.txtBurnOut)
        Me.grpBurnoutSignal.Controls.Add(Me.lblHexBurnout)
        Me.grpBurnoutSignal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBurnoutSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBurnoutSignal.Location = New System.Drawing.Point(219, 293)
        Me.grpBurnoutSignal.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Name = "grpBurnoutSignal"
        Me.grpBurnoutSignal.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Size = New System.Drawing.Size(273, 74)
        Me.grpBurnoutSignal.TabIndex = 64
        Me.grpBurnoutSignal.TabStop = False
        Me.grpBurnoutSignal.Text = " Burn-out Signal "
        '
        'BurnoutSignalLabel1
        '
        Me.BurnoutSignalLabel1.AutoSize = True
        Me.BurnoutSignalLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutSignalLabel1.Location = New System.Drawing.Point(140, 57)
        Me.BurnoutSignalLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutSignalLabel1.Name = "BurnoutSignalLabel1"
        Me.BurnoutSignalLabel1.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutSignalLabel1.TabIndex = 109
        Me.BurnoutSignalLabel1.Text = "00065"
        Me.ToolTip1.SetToolTip(Me.BurnoutSignalLabel1, "Modbus address")
        '
        'BurnoutSignalLabel2
        '
        Me.BurnoutSignalLabel2.AutoSize = True
        Me.BurnoutSignalLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutSignalLabel2.Location = New System.Drawing.Point(101, 57)
        Me.BurnoutSignalLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutSignalLabel2.Name = "BurnoutSignalLabel2"
        Me.BurnoutSignalLabel2.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutSignalLabel2.TabIndex = 108
        Me.BurnoutSignalLabel2.Text = "00066"
        Me.ToolTip1.SetToolTip(Me.BurnoutSignalLabel2, "Modbus address")
        '
        'BurnoutSignalLabel3
        '
        Me.BurnoutSignalLabel3.AutoSize = True
        Me.BurnoutSignalLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutSignalLabel3.Location = New System.Drawing.Point(62, 57)
        Me.BurnoutSignalLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutSignalLabel3.Name = "BurnoutSignalLabel3"
        Me.BurnoutSignalLabel3.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutSignalLabel3.TabIndex = 107
        Me.BurnoutSignalLabel3.Text = "00067"
        Me.ToolTip1.SetToolTip(Me.BurnoutSignalLabel3, "Modbus address")
        '
        'BurnoutSignalLabel4
        '
        Me.BurnoutSignalLabel4.AutoSize = True
        Me.BurnoutSignalLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutSignalLabel4.Location = New System.Drawing.Point(22, 57)
        Me.BurnoutSignalLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutSignalLabel4.Name = "BurnoutSignalLabel4"
        Me.BurnoutSignalLabel4.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutSignalLabel4.TabIndex = 106
        Me.BurnoutSignalLabel4.Text = "00068"
        Me.ToolTip1.SetToolTip(Me.BurnoutSignalLabel4, "Modbus address")
        '
        'AnalogInputLabel2
        '
        Me.AnalogInputLabel2.AutoSize = True
        Me.AnalogInputLabel2.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AnalogInputLabel2.Location = New System.Drawing.Point(68, 40)
        Me.AnalogInputLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel2.Name = "AnalogInputLabel2"
        Me.AnalogInputLabel2.Size = New System.Drawing.Size(23, 12)
        Me.AnalogInputLabel2.TabIndex = 105
        Me.AnalogInputLabel2.Text = "AI2"
        Me.AnalogInputLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AnalogInputLabel3
        '
        Me.AnalogInputLabel3.AutoSize = True
        Me.AnalogInputLabel3.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AnalogInputLabel3.Location = New System.Drawing.Point(29, 40)
        Me.AnalogInputLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel3.Name = "AnalogInputLabel3"
        Me.AnalogInputLabel3.Size = New System.Drawing.Size(23, 12)
        Me.AnalogInputLabel3.TabIndex = 104
        Me.AnalogInputLabel3.Text = "AI3"
        Me.AnalogInputLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'AnalogInputLabel0
        '
        Me.AnalogInputLabel0.AutoSize = True
        Me.AnalogInputLabel0.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AnalogInputLabel0.Location = New System.Drawing.Point(146, 40)
        Me.AnalogInputLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel0.Name = "AnalogInputLabel0"
        Me.AnalogInputLabel0.Size = New System.Drawing.Size(23, 12)
        Me.AnalogInputLabel0.TabIndex = 101
        Me.AnalogInputLabel0.Text = "AI0"
        Me.AnalogInputLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AnalogInputLabel1
        '
        Me.AnalogInputLabel1.AutoSize = True
        Me.AnalogInputLabel1.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AnalogInputLabel1.Location = New System.Drawing.Point(107, 40)
        Me.AnalogInputLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AnalogInputLabel1.Name = "AnalogInputLabel1"
        Me.AnalogInputLabel1.Size = New System.Drawing.Size(23, 12)
        Me.AnalogInputLabel1.TabIndex = 100
        Me.AnalogInputLabel1.Text = "AI1"
        Me.AnalogInputLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabSettings)
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabEthernet)
        Me.SSTabModule.Controls.Add(Me.TabAlias)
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
        Me.TabSettings.Controls.Add(Me.grpPODO)
        Me.TabSettings.Controls.Add(Me.grpCFS)
        Me.TabSettings.Controls.Add(Me.cmdUpdateCFS)
        Me.TabSettings.Controls.Add(Me.cmdRestoreCFS)
        Me.TabSettings.Location = New System.Drawing.Point(4, 23)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Size = New System.Drawing.Size(452, 255)
        Me.TabSettings.TabIndex = 5
        Me.TabSettings.Text = "System Settings"
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdatePODO.Location = New System.Drawing.Point(374, 213)
        Me.cmdUpdatePODO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePODO.Name = "cmdUpdatePODO"
        Me.cmdUpdatePODO.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdatePODO.TabIndex = 200
        Me.cmdUpdatePODO.Text = "Update"
        Me.cmdUpdatePODO.UseVisualStyleBackColor = True
        Me.cmdUpdatePODO.Visible = False
        '
        'grpPODO
        '
        Me.grpPODO.Controls.Add(Me.lblAQ1POAO)
        Me.grpPODO.Controls.Add(Me.lblAQ0POAO)
        Me.grpPODO.Controls.Add(Me.txtAQ1POAO)
        Me.grpPODO.Controls.Add(Me.txtAQ0POAO)
        Me.grpPODO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPODO.Location = New System.Drawing.Point(270, 16)
        Me.grpPODO.Name = "grpPODO"
        Me.grpPODO.Size = New System.Drawing.Size(146, 176)
        Me.grpPODO.TabIndex = 198
        Me.grpPODO.TabStop = False
        Me.grpPODO.Text = " Power On Output "
        '
        'lblAQ1POAO
        '
        Me.lblAQ1POAO.AutoSize = True
        Me.lblAQ1POAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1POAO.Location = New System.Drawing.Point(32, 87)
        Me.lblAQ1POAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1POAO.Name = "lblAQ1POAO"
        Me.lblAQ1POAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1POAO.TabIndex = 211
        Me.lblAQ1POAO.Text = "AQ1"
        Me.lblAQ1POAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0POAO
        '
        Me.lblAQ0POAO.AutoSize = True
        Me.lblAQ0POAO.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0POAO.Location = New System.Drawing.Point(32, 61)
        Me.lblAQ0POAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0POAO.Name = "lblAQ0POAO"
        Me.lblAQ0POAO.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0POAO.TabIndex = 210
        Me.lblAQ0POAO.Text = "AQ0"
        Me.lblAQ0POAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(62, 84)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 160
        Me.ToolTip1.SetToolTip(Me.txtAQ1POAO, "0 ~ 4000")
        '
        'txtAQ0POAO
        '
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(62, 58)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 159
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 4000")
        '
        'grpCFS
        '
        Me.grpCFS.Controls.Add(Me.lblAQ1CFS)
        Me.grpCFS.Controls.Add(Me.lblAQ0CFS)
        Me.grpCFS.Controls.Add(Me.txtAQ1CFS)
        Me.grpCFS.Controls.Add(Me.txtAQ0CFS)
        Me.grpCFS.Controls.Add(Me.lblmsec)
        Me.grpCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.grpCFS.Controls.Add(Me.lblTimeout)
        Me.grpCFS.Location = New System.Drawing.Point(37, 16)
        Me.grpCFS.Name = "grpCFS"
        Me.grpCFS.Size = New System.Drawing.Size(207, 176)
        Me.grpCFS.TabIndex = 197
        Me.grpCFS.TabStop = False
        Me.grpCFS.Text = " Comm. Fail Safe "
        '
        'lblAQ1CFS
        '
        Me.lblAQ1CFS.AutoSize = True
        Me.lblAQ1CFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1CFS.Location = New System.Drawing.Point(61, 64)
        Me.lblAQ1CFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1CFS.Name = "lblAQ1CFS"
        Me.lblAQ1CFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1CFS.TabIndex = 209
        Me.lblAQ1CFS.Text = "AQ1"
        Me.lblAQ1CFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0CFS
        '
        Me.lblAQ0CFS.AutoSize = True
        Me.lblAQ0CFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0CFS.Location = New System.Drawing.Point(61, 38)
        Me.lblAQ0CFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0CFS.Name = "lblAQ0CFS"
        Me.lblAQ0CFS.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0CFS.TabIndex = 208
        Me.lblAQ0CFS.Text = "AQ0"
        Me.lblAQ0CFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(91, 61)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 4000")
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(91, 35)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 197
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 4000")
        '
        'lblmsec
        '
        Me.lblmsec.AutoSize = True
        Me.lblmsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmsec.Location = New System.Drawing.Point(114, 122)
        Me.lblmsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblmsec.Name = "lblmsec"
        Me.lblmsec.Size = New System.Drawing.Size(38, 15)
        Me.lblmsec.TabIndex = 201
        Me.lblmsec.Text = "msec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(58, 119)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 199
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 65535")
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(58, 101)
        Me.lblTimeout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeout.TabIndex = 200
        Me.lblTimeout.Text = "Timeout Setting :"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(250, 211)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCFS.TabIndex = 172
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
        Me.cmdRestoreCFS.TabIndex = 171
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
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
        Me.cmdUpdateCodeOutput.Location = New System.Drawing.Point(367, 227)
        Me.cmdUpdateCodeOutput.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCodeOutput.Name = "cmdUpdateCodeOutput"
        Me.cmdUpdateCodeOutput.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCodeOutput.TabIndex = 169
        Me.cmdUpdateCodeOutput.Text = "Update"
        Me.cmdUpdateCodeOutput.UseVisualStyleBackColor = True
        Me.cmdUpdateCodeOutput.Visible = False
        '
        'cmdRestoreCodeOutput
        '
        Me.cmdRestoreCodeOutput.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCodeOutput.Location = New System.Drawing.Point(367, 199)
        Me.cmdRestoreCodeOutput.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCodeOutput.Name = "cmdRestoreCodeOutput"
        Me.cmdRestoreCodeOutput.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCodeOutput.TabIndex = 168
        Me.cmdRestoreCodeOutput.Text = "Restore"
        Me.cmdRestoreCodeOutput.UseVisualStyleBackColor = True
        Me.cmdRestoreCodeOutput.Visible = False
        '
        'grpOutputType
        '
        Me.grpOutputType.Controls.Add(Me.lblTCAQ1)
        Me.grpOutputType.Controls.Add(Me.lblTCAQ0)
        Me.grpOutputType.Controls.Add(Me.cboCodeOut1)
        Me.grpOutputType.Controls.Add(Me.cboCodeOut0)
        Me.grpOutputType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOutputType.Location = New System.Drawing.Point(257, 19)
        Me.grpOutputType.Name = "grpOutputType"
        Me.grpOutputType.Size = New System.Drawing.Size(159, 180)
        Me.grpOutputType.TabIndex = 167
        Me.grpOutputType.TabStop = False
        Me.grpOutputType.Text = " Output Type Code "
        '
        'lblTCAQ1
        '
        Me.lblTCAQ1.AutoSize = True
        Me.lblTCAQ1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAQ1.Location = New System.Drawing.Point(31, 68)
        Me.lblTCAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAQ1.Name = "lblTCAQ1"
        Me.lblTCAQ1.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAQ1.TabIndex = 211
        Me.lblTCAQ1.Text = "AQ1"
        Me.lblTCAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAQ0
        '
        Me.lblTCAQ0.AutoSize = True
        Me.lblTCAQ0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAQ0.Location = New System.Drawing.Point(31, 35)
        Me.lblTCAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAQ0.Name = "lblTCAQ0"
        Me.lblTCAQ0.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAQ0.TabIndex = 210
        Me.lblTCAQ0.Text = "AQ0"
        Me.lblTCAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCodeOut1
        '
        Me.cboCodeOut1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCodeOut1.FormattingEnabled = True
        Me.cboCodeOut1.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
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
        Me.cboCodeOut0.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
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
        Me.grpInputType.Location = New System.Drawing.Point(32, 19)
        Me.grpInputType.Name = "grpInputType"
        Me.grpInputType.Size = New System.Drawing.Size(211, 180)
        Me.grpInputType.TabIndex = 166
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
        Me.lblTCAI3.TabIndex = 213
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
        Me.lblTCAI2.TabIndex = 212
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
        Me.lblTCAI1.TabIndex = 211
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
        Me.lblTCAI0.TabIndex = 210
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
        Me.cboCode1.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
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
        Me.cboCode0.Items.AddRange(New Object() {"4~20 mA", "0~20 mA"})
        Me.cboCode0.Location = New System.Drawing.Point(60, 31)
        Me.cboCode0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode0.Name = "cboCode0"
        Me.cboCode0.Size = New System.Drawing.Size(80, 22)
        Me.cboCode0.TabIndex = 160
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCode.Location = New System.Drawing.Point(246, 214)
        Me.cmdUpdateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCode.Name = "cmdUpdateCode"
        Me.cmdUpdateCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCode.TabIndex = 165
        Me.cmdUpdateCode.Text = "Update"
        Me.cmdUpdateCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreCode
        '
        Me.cmdRestoreCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreCode.Location = New System.Drawing.Point(146, 214)
        Me.cmdRestoreCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCode.Name = "cmdRestoreCode"
        Me.cmdRestoreCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreCode.TabIndex = 164
        Me.cmdRestoreCode.Text = "Restore"
        Me.cmdRestoreCode.UseVisualStyleBackColor = True
        '
        'TabEthernet
        '
        Me.TabEthernet.BackColor = System.Drawing.SystemColors.Control
        Me.TabEthernet.Controls.Add(Me.txtSSID)
        Me.TabEthernet.Controls.Add(Me.Label1)
        Me.TabEthernet.Controls.Add(Me.lblAutoSec)
        Me.TabEthernet.Controls.Add(Me.lblAuto)
        Me.TabEthernet.Controls.Add(Me.chkAuto)
        Me.TabEthernet.Controls.Add(Me.txtAuto)
        Me.TabEthernet.Controls.Add(Me.txtRPort)
        Me.TabEthernet.Controls.Add(Me.lblRPort)
        Me.TabEthernet.Controls.Add(Me.lnkToIP)
        Me.TabEthernet.Controls.Add(Me.txtPassword)
        Me.TabEthernet.Controls.Add(Me.lblPassword)
        Me.TabEthernet.Controls.Add(Me.lblSSID)
        Me.TabEthernet.Controls.Add(Me.grpPort)
        Me.TabEthernet.Controls.Add(Me.cmdUpdateEthernet)
        Me.TabEthernet.Controls.Add(Me.cmdRestoreEthernet)
        Me.TabEthernet.Controls.Add(Me.cboProtocolEthernet)
        Me.TabEthernet.Controls.Add(Me.lblProtocolEthernet)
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
        Me.TabEthernet.TabIndex = 6
        Me.TabEthernet.Text = " Ethernet Settings"
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(99, 15)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(189, 20)
        Me.txtSSID.TabIndex = 245
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 15)
        Me.Label1.TabIndex = 256
        Me.Label1.Text = "Description"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAutoSec
        '
        Me.lblAutoSec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAutoSec.AutoSize = True
        Me.lblAutoSec.Location = New System.Drawing.Point(406, 106)
        Me.lblAutoSec.Name = "lblAutoSec"
        Me.lblAutoSec.Size = New System.Drawing.Size(25, 14)
        Me.lblAutoSec.TabIndex = 255
        Me.lblAutoSec.Text = "sec"
        Me.lblAutoSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuto
        '
        Me.lblAuto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAuto.Location = New System.Drawing.Point(239, 106)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(90, 15)
        Me.lblAuto.TabIndex = 254
        Me.lblAuto.Text = "Auto Reconnect"
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(332, 107)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(15, 14)
        Me.chkAuto.TabIndex = 253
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
        Me.txtAuto.TabIndex = 252
        Me.ToolTip1.SetToolTip(Me.txtAuto, "30 ~ 600")
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(150, 106)
        Me.txtRPort.MaxLength = 5
        Me.txtRPort.Name = "txtRPort"
        Me.txtRPort.Size = New System.Drawing.Size(51, 20)
        Me.txtRPort.TabIndex = 250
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
        Me.lblRPort.TabIndex = 251
        Me.lblRPort.Text = "Remote"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblRPort.Visible = False
        '
        'lnkToIP
        '
        Me.lnkToIP.AutoSize = True
        Me.lnkToIP.Location = New System.Drawing.Point(306, 18)
        Me.lnkToIP.Name = "lnkToIP"
        Me.lnkToIP.Size = New System.Drawing.Size(91, 14)
        Me.lnkToIP.TabIndex = 249
        Me.lnkToIP.TabStop = True
        Me.lnkToIP.Text = "http://192.168.1.1"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(99, 44)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(189, 20)
        Me.txtPassword.TabIndex = 246
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(8, 47)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(90, 15)
        Me.lblPassword.TabIndex = 248
        Me.lblPassword.Text = "Verified Codes"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(10, -44)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(90, 15)
        Me.lblSSID.TabIndex = 247
        Me.lblSSID.Text = "Description"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(253, 132)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(166, 65)
        Me.grpPort.TabIndex = 239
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
        Me.cmdUpdateEthernet.Location = New System.Drawing.Point(346, 212)
        Me.cmdUpdateEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateEthernet.Name = "cmdUpdateEthernet"
        Me.cmdUpdateEthernet.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateEthernet.TabIndex = 241
        Me.cmdUpdateEthernet.Text = "Update"
        Me.cmdUpdateEthernet.UseVisualStyleBackColor = True
        '
        'cmdRestoreEthernet
        '
        Me.cmdRestoreEthernet.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreEthernet.Location = New System.Drawing.Point(271, 212)
        Me.cmdRestoreEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreEthernet.Name = "cmdRestoreEthernet"
        Me.cmdRestoreEthernet.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreEthernet.TabIndex = 240
        Me.cmdRestoreEthernet.Text = "Restore"
        Me.cmdRestoreEthernet.UseVisualStyleBackColor = True
        '
        'cboProtocolEthernet
        '
        Me.cboProtocolEthernet.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboProtocolEthernet.FormattingEnabled = True
        Me.cboProtocolEthernet.Items.AddRange(New Object() {"Modbus TCP/IP"})
        Me.cboProtocolEthernet.Location = New System.Drawing.Point(69, 73)
        Me.cboProtocolEthernet.Name = "cboProtocolEthernet"
        Me.cboProtocolEthernet.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolEthernet.TabIndex = 234
        '
        'lblProtocolEthernet
        '
        Me.lblProtocolEthernet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblProtocolEthernet.Location = New System.Drawing.Point(8, 77)
        Me.lblProtocolEthernet.Name = "lblProtocolEthernet"
        Me.lblProtocolEthernet.Size = New System.Drawing.Size(60, 15)
        Me.lblProtocolEthernet.TabIndex = 244
        Me.lblProtocolEthernet.Text = "Protocol"
        Me.lblProtocolEthernet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(358, 44)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 233
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(300, 47)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(57, 15)
        Me.lblID.TabIndex = 243
        Me.lblID.Text = "Device ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optUseIP
        '
        Me.optUseIP.AutoSize = True
        Me.optUseIP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optUseIP.Location = New System.Drawing.Point(32, 129)
        Me.optUseIP.Name = "optUseIP"
        Me.optUseIP.Size = New System.Drawing.Size(77, 18)
        Me.optUseIP.TabIndex = 237
        Me.optUseIP.Text = "IP Address"
        Me.optUseIP.UseVisualStyleBackColor = True
        '
        'optDHCP
        '
        Me.optDHCP.AutoSize = True
        Me.optDHCP.Checked = True
        Me.optDHCP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.optDHCP.Location = New System.Drawing.Point(32, 107)
        Me.optDHCP.Name = "optDHCP"
        Me.optDHCP.Size = New System.Drawing.Size(52, 18)
        Me.optDHCP.TabIndex = 236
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
        Me.grpIP.Location = New System.Drawing.Point(21, 132)
        Me.grpIP.Name = "grpIP"
        Me.grpIP.Size = New System.Drawing.Size(212, 98)
        Me.grpIP.TabIndex = 238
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
        Me.txtMAC.Location = New System.Drawing.Point(309, 74)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 235
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(229, 76)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(79, 15)
        Me.lblMAC.TabIndex = 242
        Me.lblMAC.Text = "MAC Address"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabAlias
        '
        Me.TabAlias.BackColor = System.Drawing.SystemColors.Control
        Me.TabAlias.Controls.Add(Me.cmdClearAlias)
        Me.TabAlias.Controls.Add(Me.cmdDefaultAlias)
        Me.TabAlias.Controls.Add(Me.grpAQAlias)
        Me.TabAlias.Controls.Add(Me.grpDIAlias)
        Me.TabAlias.Controls.Add(Me.grpAIAlias)
        Me.TabAlias.Controls.Add(Me.cmdRestoreAlias)
        Me.TabAlias.Controls.Add(Me.cmdUpdateAlias)
        Me.TabAlias.Location = New System.Drawing.Point(4, 23)
        Me.TabAlias.Name = "TabAlias"
        Me.TabAlias.Size = New System.Drawing.Size(452, 255)
        Me.TabAlias.TabIndex = 7
        Me.TabAlias.Text = "Alias Name"
        '
        'cmdClearAlias
        '
        Me.cmdClearAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdClearAlias.Location = New System.Drawing.Point(98, 211)
        Me.cmdClearAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdClearAlias.Name = "cmdClearAlias"
        Me.cmdClearAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdClearAlias.TabIndex = 183
        Me.cmdClearAlias.Text = "Clear"
        Me.cmdClearAlias.UseVisualStyleBackColor = True
        '
        'cmdDefaultAlias
        '
        Me.cmdDefaultAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdDefaultAlias.Location = New System.Drawing.Point(162, 211)
        Me.cmdDefaultAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdDefaultAlias.Name = "cmdDefaultAlias"
        Me.cmdDefaultAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdDefaultAlias.TabIndex = 182
        Me.cmdDefaultAlias.Text = "Default"
        Me.cmdDefaultAlias.UseVisualStyleBackColor = True
        '
        'grpAQAlias
        '
        Me.grpAQAlias.Controls.Add(Me.txtAQAlias1)
        Me.grpAQAlias.Controls.Add(Me.lblAAQ1)
        Me.grpAQAlias.Controls.Add(Me.txtAQAlias0)
        Me.grpAQAlias.Controls.Add(Me.lblAAQ0)
        Me.grpAQAlias.Location = New System.Drawing.Point(19, 76)
        Me.grpAQAlias.Name = "grpAQAlias"
        Me.grpAQAlias.Size = New System.Drawing.Size(413, 57)
        Me.grpAQAlias.TabIndex = 181
        Me.grpAQAlias.TabStop = False
        Me.grpAQAlias.Text = " Analog Output "
        '
        'txtAQAlias1
        '
        Me.txtAQAlias1.Location = New System.Drawing.Point(138, 22)
        Me.txtAQAlias1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQAlias1.MaxLength = 8
        Me.txtAQAlias1.Name = "txtAQAlias1"
        Me.txtAQAlias1.Size = New System.Drawing.Size(62, 20)
        Me.txtAQAlias1.TabIndex = 180
        '
        'lblAAQ1
        '
        Me.lblAAQ1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAQ1.Location = New System.Drawing.Point(110, 25)
        Me.lblAAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAQ1.Name = "lblAAQ1"
        Me.lblAAQ1.Size = New System.Drawing.Size(29, 15)
        Me.lblAAQ1.TabIndex = 182
        Me.lblAAQ1.Text = "AQ 1"
        Me.lblAAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQAlias0
        '
        Me.txtAQAlias0.Location = New System.Drawing.Point(38, 22)
        Me.txtAQAlias0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQAlias0.MaxLength = 8
        Me.txtAQAlias0.Name = "txtAQAlias0"
        Me.txtAQAlias0.Size = New System.Drawing.Size(62, 20)
        Me.txtAQAlias0.TabIndex = 179
        '
        'lblAAQ0
        '
        Me.lblAAQ0.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAQ0.Location = New System.Drawing.Point(10, 25)
        Me.lblAAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAQ0.Name = "lblAAQ0"
        Me.lblAAQ0.Size = New System.Drawing.Size(29, 15)
        Me.lblAAQ0.TabIndex = 181
        Me.lblAAQ0.Text = "AQ 0"
        Me.lblAAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDIAlias
        '
        Me.grpDIAlias.Controls.Add(Me.txtDI1)
        Me.grpDIAlias.Controls.Add(Me.lblADI1)
        Me.grpDIAlias.Controls.Add(Me.txtDI0)
        Me.grpDIAlias.Controls.Add(Me.lblADI0)
        Me.grpDIAlias.Location = New System.Drawing.Point(19, 13)
        Me.grpDIAlias.Name = "grpDIAlias"
        Me.grpDIAlias.Size = New System.Drawing.Size(413, 57)
        Me.grpDIAlias.TabIndex = 180
        Me.grpDIAlias.TabStop = False
        Me.grpDIAlias.Text = " Digital Input "
        '
        'txtDI1
        '
        Me.txtDI1.Location = New System.Drawing.Point(138, 22)
        Me.txtDI1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI1.MaxLength = 8
        Me.txtDI1.Name = "txtDI1"
        Me.txtDI1.Size = New System.Drawing.Size(62, 20)
        Me.txtDI1.TabIndex = 180
        '
        'lblADI1
        '
        Me.lblADI1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADI1.Location = New System.Drawing.Point(110, 25)
        Me.lblADI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblADI1.Name = "lblADI1"
        Me.lblADI1.Size = New System.Drawing.Size(29, 15)
        Me.lblADI1.TabIndex = 182
        Me.lblADI1.Text = "DI 1"
        Me.lblADI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDI0
        '
        Me.txtDI0.Location = New System.Drawing.Point(38, 22)
        Me.txtDI0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI0.MaxLength = 8
        Me.txtDI0.Name = "txtDI0"
        Me.txtDI0.Size = New System.Drawing.Size(62, 20)
        Me.txtDI0.TabIndex = 179
        '
        'lblADI0
        '
        Me.lblADI0.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADI0.Location = New System.Drawing.Point(10, 25)
        Me.lblADI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblADI0.Name = "lblADI0"
        Me.lblADI0.Size = New System.Drawing.Size(29, 15)
        Me.lblADI0.TabIndex = 181
        Me.lblADI0.Text = "DI 0"
        Me.lblADI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpAIAlias
        '
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias0)
        Me.grpAIAlias.Controls.Add(Me.lblAAI0)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias1)
        Me.grpAIAlias.Controls.Add(Me.lblAAI1)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias2)
        Me.grpAIAlias.Controls.Add(Me.lblAAI2)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias3)
        Me.grpAIAlias.Controls.Add(Me.lblAAI3)
        Me.grpAIAlias.Location = New System.Drawing.Point(19, 139)
        Me.grpAIAlias.Name = "grpAIAlias"
        Me.grpAIAlias.Size = New System.Drawing.Size(413, 57)
        Me.grpAIAlias.TabIndex = 179
        Me.grpAIAlias.TabStop = False
        Me.grpAIAlias.Text = " Analog Input "
        '
        'txtAIAlias0
        '
        Me.txtAIAlias0.Location = New System.Drawing.Point(38, 22)
        Me.txtAIAlias0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias0.MaxLength = 8
        Me.txtAIAlias0.Name = "txtAIAlias0"
        Me.txtAIAlias0.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias0.TabIndex = 164
        '
        'lblAAI0
        '
        Me.lblAAI0.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI0.Location = New System.Drawing.Point(10, 25)
        Me.lblAAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI0.Name = "lblAAI0"
        Me.lblAAI0.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI0.TabIndex = 168
        Me.lblAAI0.Text = "AI 0"
        Me.lblAAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias1
        '
        Me.txtAIAlias1.Location = New System.Drawing.Point(138, 22)
        Me.txtAIAlias1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias1.MaxLength = 8
        Me.txtAIAlias1.Name = "txtAIAlias1"
        Me.txtAIAlias1.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias1.TabIndex = 163
        '
        'lblAAI1
        '
        Me.lblAAI1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI1.Location = New System.Drawing.Point(110, 25)
        Me.lblAAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI1.Name = "lblAAI1"
        Me.lblAAI1.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI1.TabIndex = 167
        Me.lblAAI1.Text = "AI 1"
        Me.lblAAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias2
        '
        Me.txtAIAlias2.Location = New System.Drawing.Point(238, 22)
        Me.txtAIAlias2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias2.MaxLength = 8
        Me.txtAIAlias2.Name = "txtAIAlias2"
        Me.txtAIAlias2.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias2.TabIndex = 162
        '
        'lblAAI2
        '
        Me.lblAAI2.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI2.Location = New System.Drawing.Point(210, 25)
        Me.lblAAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI2.Name = "lblAAI2"
        Me.lblAAI2.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI2.TabIndex = 166
        Me.lblAAI2.Text = "AI 2"
        Me.lblAAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias3
        '
        Me.txtAIAlias3.Location = New System.Drawing.Point(338, 22)
        Me.txtAIAlias3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias3.MaxLength = 8
        Me.txtAIAlias3.Name = "txtAIAlias3"
        Me.txtAIAlias3.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias3.TabIndex = 161
        '
        'lblAAI3
        '
        Me.lblAAI3.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI3.Location = New System.Drawing.Point(310, 25)
        Me.lblAAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI3.Name = "lblAAI3"
        Me.lblAAI3.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI3.TabIndex = 165
        Me.lblAAI3.Text = "AI 3"
        Me.lblAAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRestoreAlias
        '
        Me.cmdRestoreAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdRestoreAlias.Location = New System.Drawing.Point(226, 211)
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
        Me.cmdUpdateAlias.Location = New System.Drawing.Point(290, 211)
        Me.cmdUpdateAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdUpdateAlias.Name = "cmdUpdateAlias"
        Me.cmdUpdateAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateAlias.TabIndex = 168
        Me.cmdUpdateAlias.Text = "Update"
        Me.cmdUpdateAlias.UseVisualStyleBackColor = True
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
        Me.TabMisc.TabIndex = 8
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(240, 185)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 210
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(149, 185)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 209
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'grpAIOffset
        '
        Me.grpAIOffset.Controls.Add(Me.lblMisceCalibration)
        Me.grpAIOffset.Controls.Add(Me.DegreeLabel3)
        Me.grpAIOffset.Controls.Add(Me.DegreeLabel1)
        Me.grpAIOffset.Controls.Add(Me.DegreeLabel2)
        Me.grpAIOffset.Controls.Add(Me.DegreeLabel0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset2)
        Me.grpAIOffset.Controls.Add(Me.MiscAiLabel2)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset3)
        Me.grpAIOffset.Controls.Add(Me.MiscAiLabel3)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset0)
        Me.grpAIOffset.Controls.Add(Me.MiscAiLabel0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset1)
        Me.grpAIOffset.Controls.Add(Me.MiscAiLabel1)
        Me.grpAIOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAIOffset.Location = New System.Drawing.Point(90, 45)
        Me.grpAIOffset.Name = "grpAIOffset"
        Me.grpAIOffset.Size = New System.Drawing.Size(269, 114)
        Me.grpAIOffset.TabIndex = 211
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
        'DegreeLabel3
        '
        Me.DegreeLabel3.AutoSize = True
        Me.DegreeLabel3.Location = New System.Drawing.Point(223, 77)
        Me.DegreeLabel3.Name = "DegreeLabel3"
        Me.DegreeLabel3.Size = New System.Drawing.Size(18, 14)
        Me.DegreeLabel3.TabIndex = 204
        Me.DegreeLabel3.Text = "°C"
        '
        'DegreeLabel1
        '
        Me.DegreeLabel1.AutoSize = True
        Me.DegreeLabel1.Location = New System.Drawing.Point(223, 50)
        Me.DegreeLabel1.Name = "DegreeLabel1"
        Me.DegreeLabel1.Size = New System.Drawing.Size(23, 14)
        Me.DegreeLabel1.TabIndex = 203
        Me.DegreeLabel1.Text = "mA"
        '
        'DegreeLabel2
        '
        Me.DegreeLabel2.AutoSize = True
        Me.DegreeLabel2.Location = New System.Drawing.Point(101, 77)
        Me.DegreeLabel2.Name = "DegreeLabel2"
        Me.DegreeLabel2.Size = New System.Drawing.Size(18, 14)
        Me.DegreeLabel2.TabIndex = 200
        Me.DegreeLabel2.Text = "°C"
        '
        'DegreeLabel0
        '
        Me.DegreeLabel0.AutoSize = True
        Me.DegreeLabel0.Location = New System.Drawing.Point(101, 50)
        Me.DegreeLabel0.Name = "DegreeLabel0"
        Me.DegreeLabel0.Size = New System.Drawing.Size(23, 14)
        Me.DegreeLabel0.TabIndex = 199
        Me.DegreeLabel0.Text = "mA"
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
        'MiscAiLabel2
        '
        Me.MiscAiLabel2.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.MiscAiLabel2.Location = New System.Drawing.Point(23, 77)
        Me.MiscAiLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscAiLabel2.Name = "MiscAiLabel2"
        Me.MiscAiLabel2.Size = New System.Drawing.Size(29, 15)
        Me.MiscAiLabel2.TabIndex = 194
        Me.MiscAiLabel2.Text = "AI2"
        Me.MiscAiLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'MiscAiLabel3
        '
        Me.MiscAiLabel3.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.MiscAiLabel3.Location = New System.Drawing.Point(145, 77)
        Me.MiscAiLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscAiLabel3.Name = "MiscAiLabel3"
        Me.MiscAiLabel3.Size = New System.Drawing.Size(29, 15)
        Me.MiscAiLabel3.TabIndex = 193
        Me.MiscAiLabel3.Text = "AI3"
        Me.MiscAiLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'MiscAiLabel0
        '
        Me.MiscAiLabel0.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.MiscAiLabel0.Location = New System.Drawing.Point(23, 50)
        Me.MiscAiLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscAiLabel0.Name = "MiscAiLabel0"
        Me.MiscAiLabel0.Size = New System.Drawing.Size(29, 15)
        Me.MiscAiLabel0.TabIndex = 188
        Me.MiscAiLabel0.Text = "AI0"
        Me.MiscAiLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'MiscAiLabel1
        '
        Me.MiscAiLabel1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.MiscAiLabel1.Location = New System.Drawing.Point(145, 50)
        Me.MiscAiLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscAiLabel1.Name = "MiscAiLabel1"
        Me.MiscAiLabel1.Size = New System.Drawing.Size(29, 15)
        Me.MiscAiLabel1.TabIndex = 186
        Me.MiscAiLabel1.Text = "AI1"
        Me.MiscAiLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.txtStopBit)
        Me.grpARModules.Controls.Add(Me.lblStopBit)
        Me.grpARModules.Controls.Add(Me.txtProtocol)
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.txtParity)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.txtBaudRate)
        Me.grpARModules.Controls.Add(Me.lblProtocol)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.lblParity)
        Me.grpARModules.Controls.Add(Me.lblDec)
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Controls.Add(Me.lblSerialNumber)
        Me.grpARModules.Controls.Add(Me.lblSN)
        Me.grpARModules.Controls.Add(Me.lblFirmware)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 8)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(256, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1812 Modbus "
        '
        'txtStopBit
        '
        Me.txtStopBit.Enabled = False
        Me.txtStopBit.Location = New System.Drawing.Point(97, 152)
        Me.txtStopBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStopBit.Name = "txtStopBit"
        Me.txtStopBit.Size = New System.Drawing.Size(114, 21)
        Me.txtStopBit.TabIndex = 94
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(25, 154)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 103
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProtocol
        '
        Me.txtProtocol.Enabled = False
        Me.txtProtocol.Location = New System.Drawing.Point(97, 182)
        Me.txtProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProtocol.Name = "txtProtocol"
        Me.txtProtocol.Size = New System.Drawing.Size(114, 21)
        Me.txtProtocol.TabIndex = 95
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(97, 122)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 93
        '
        'txtParity
        '
        Me.txtParity.Enabled = False
        Me.txtParity.Location = New System.Drawing.Point(97, 92)
        Me.txtParity.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParity.Name = "txtParity"
        Me.txtParity.Size = New System.Drawing.Size(114, 21)
        Me.txtParity.TabIndex = 92
        '
        'txtDec
        '
        Me.txtDec.Enabled = False
        Me.txtDec.Location = New System.Drawing.Point(169, 32)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 90
        '
        'txtBaudRate
        '
        Me.txtBaudRate.Enabled = False
        Me.txtBaudRate.Location = New System.Drawing.Point(97, 62)
        Me.txtBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(114, 21)
        Me.txtBaudRate.TabIndex = 91
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(25, 185)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 102
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(25, 125)
        Me.lblDataBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(71, 15)
        Me.lblDataBit.TabIndex = 101
        Me.lblDataBit.Text = "Data Bit :"
        Me.lblDataBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(25, 95)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 100
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDec
        '
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(141, 35)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 99
        Me.lblDec.Text = "Dec"
        Me.lblDec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHex
        '
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(75, 35)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 98
        Me.lblHex.Text = "Hex"
        Me.lblHex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(104, 32)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 89
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(25, 65)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 97
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStation
        '
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(25, 35)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 96
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Black
        Me.lblSerialNumber.Location = New System.Drawing.Point(41, 243)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 87
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(7, 243)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 88
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(25, 215)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 86
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(97, 212)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 85
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'ModuleConfigForm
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
        Me.Name = "ModuleConfigForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalog1.ResumeLayout(False)
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog2.ResumeLayout(False)
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog3.ResumeLayout(False)
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AoGroup.ResumeLayout(False)
        Me.AoGroup.PerformLayout()
        Me.DiGroup.ResumeLayout(False)
        Me.DiGroup.PerformLayout()
        CType(Me.DigitalInputPicture0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DigitalInputPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBurnoutSignal.ResumeLayout(False)
        Me.grpBurnoutSignal.PerformLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabSettings.ResumeLayout(False)
        Me.grpPODO.ResumeLayout(False)
        Me.grpPODO.PerformLayout()
        Me.grpCFS.ResumeLayout(False)
        Me.grpCFS.PerformLayout()
        Me.TabTypeCode.ResumeLayout(False)
        Me.grpOutputType.ResumeLayout(False)
        Me.grpOutputType.PerformLayout()
        Me.grpInputType.ResumeLayout(False)
        Me.grpInputType.PerformLayout()
        Me.TabEthernet.ResumeLayout(False)
        Me.TabEthernet.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.TabAlias.ResumeLayout(False)
        Me.grpAQAlias.ResumeLayout(False)
        Me.grpAQAlias.PerformLayout()
        Me.grpDIAlias.ResumeLayout(False)
        Me.grpDIAlias.PerformLayout()
        Me.grpAIAlias.ResumeLayout(False)
        Me.grpAIAlias.PerformLayout()
        Me.TabMisc.ResumeLayout(False)
        Me.grpAIOffset.ResumeLayout(False)
        Me.grpAIOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
