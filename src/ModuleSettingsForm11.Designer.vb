Partial Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm11))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.picModule = New System.Windows.Forms.Panel
        Me.cmdQuickManual = New System.Windows.Forms.Button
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
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpBurnoutSignal = New System.Windows.Forms.GroupBox
        Me.AiLabel6 = New System.Windows.Forms.Label
        Me.AiLabel7 = New System.Windows.Forms.Label
        Me.AiLabel4 = New System.Windows.Forms.Label
        Me.AiLabel5 = New System.Windows.Forms.Label
        Me.AiLabel2 = New System.Windows.Forms.Label
        Me.AiLabel3 = New System.Windows.Forms.Label
        Me.AiLabel0 = New System.Windows.Forms.Label
        Me.AiLabel1 = New System.Windows.Forms.Label
        Me.NoteLabel1 = New System.Windows.Forms.Label
        Me.NoteLabel2 = New System.Windows.Forms.Label
        Me.NoteLabel3 = New System.Windows.Forms.Label
        Me.NoteLabel4 = New System.Windows.Forms.Label
        Me.picBurnOut6 = New System.Windows.Forms.PictureBox
        Me.picBurnOut7 = New System.Windows.Forms.PictureBox
        Me.picBurnOut4 = New System.Windows.Forms.PictureBox
        Me.picBurnOut5 = New System.Windows.Forms.PictureBox
        Me.BurnOutLabel1 = New System.Windows.Forms.Label
        Me.BurnOutLabel2 = New System.Windows.Forms.Label
        Me.BurnOutLabel3 = New System.Windows.Forms.Label
        Me.BurnOutLabel4 = New System.Windows.Forms.Label
        Me.picBurnOut2 = New System.Windows.Forms.PictureBox
        Me.picBurnOut3 = New System.Windows.Forms.PictureBox
        Me.picBurnOut0 = New System.Windows.Forms.PictureBox
        Me.picBurnOut1 = New System.Windows.Forms.PictureBox
        Me.txtBurnOut = New System.Windows.Forms.TextBox
        Me.lblHexBurnout = New System.Windows.Forms.Label
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabTypeCode = New System.Windows.Forms.TabPage
        Me.lblTCAI7 = New System.Windows.Forms.Label
        Me.lblTCAI6 = New System.Windows.Forms.Label
        Me.lblTCAI5 = New System.Windows.Forms.Label
        Me.lblTCAI4 = New System.Windows.Forms.Label
        Me.lblTCAI3 = New System.Windows.Forms.Label
        Me.lblTCAI2 = New System.Windows.Forms.Label
        Me.lblTCAI1 = New System.Windows.Forms.Label
        Me.lblTCAI0 = New System.Windows.Forms.Label
        Me.cmdHelp7 = New System.Windows.Forms.Button
        Me.cmdHelp6 = New System.Windows.Forms.Button
        Me.cmdHelp5 = New System.Windows.Forms.Button
        Me.cmdHelp4 = New System.Windows.Forms.Button
        Me.cmdHelp3 = New System.Windows.Forms.Button
        Me.cmdHelp2 = New System.Windows.Forms.Button
        Me.cmdHelp1 = New System.Windows.Forms.Button
        Me.cmdHelp0 = New System.Windows.Forms.Button
        Me.cboCode7 = New System.Windows.Forms.ComboBox
        Me.cboCode6 = New System.Windows.Forms.ComboBox
        Me.cboCode5 = New System.Windows.Forms.ComboBox
        Me.cboCode4 = New System.Windows.Forms.ComboBox
        Me.cboCode3 = New System.Windows.Forms.ComboBox
        Me.cboCode2 = New System.Windows.Forms.ComboBox
        Me.cboCode1 = New System.Windows.Forms.ComboBox
        Me.cboCode0 = New System.Windows.Forms.ComboBox
        Me.cmdUpdateCode = New System.Windows.Forms.Button
        Me.cmdRestoreCode = New System.Windows.Forms.Button
        Me.TabEthernet = New System.Windows.Forms.TabPage
        Me.lblAutoSec = New System.Windows.Forms.Label
        Me.lblAuto = New System.Windows.Forms.Label
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.txtAuto = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtRPort = New System.Windows.Forms.TextBox
        Me.lblRPort = New System.Windows.Forms.Label
        Me.lnkToIP = New System.Windows.Forms.LinkLabel
        Me.txtSSID = New System.Windows.Forms.TextBox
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
        Me.grpAIAlias = New System.Windows.Forms.GroupBox
        Me.txtAIAlias7 = New System.Windows.Forms.TextBox
        Me.lblAAI7 = New System.Windows.Forms.Label
        Me.txtAIAlias6 = New System.Windows.Forms.TextBox
        Me.lblAAI6 = New System.Windows.Forms.Label
        Me.txtAIAlias5 = New System.Windows.Forms.TextBox
        Me.lblAAI5 = New System.Windows.Forms.Label
        Me.txtAIAlias4 = New System.Windows.Forms.TextBox
        Me.lblAAI4 = New System.Windows.Forms.Label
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
        Me.lblDeg01 = New System.Windows.Forms.Label
        Me.lblDeg00 = New System.Windows.Forms.Label
        Me.grpAIOffset = New System.Windows.Forms.GroupBox
        Me.lblMisceCalibration = New System.Windows.Forms.Label
        Me.lblDeg7 = New System.Windows.Forms.Label
        Me.lblDeg6 = New System.Windows.Forms.Label
        Me.lblDeg5 = New System.Windows.Forms.Label
        Me.lblDeg4 = New System.Windows.Forms.Label
        Me.lblDeg3 = New System.Windows.Forms.Label
        Me.lblDeg2 = New System.Windows.Forms.Label
        Me.lblDeg1 = New System.Windows.Forms.Label
        Me.lblDeg0 = New System.Windows.Forms.Label
        Me.txtAIOffset7 = New System.Windows.Forms.TextBox
        Me.lblMisAI7 = New System.Windows.Forms.Label
        Me.txtAIOffset6 = New System.Windows.Forms.TextBox
        Me.lblMisAI6 = New System.Windows.Forms.Label
        Me.txtAIOffset2 = New System.Windows.Forms.TextBox
        Me.lblMisAI2 = New System.Windows.Forms.Label
        Me.txtAIOffset3 = New System.Windows.Forms.TextBox
        Me.lblMisAI3 = New System.Windows.Forms.Label
        Me.txtAIOffset5 = New System.Windows.Forms.TextBox
        Me.lblMisAI5 = New System.Windows.Forms.Label
        Me.txtAIOffset4 = New System.Windows.Forms.TextBox
        Me.lblMisAI4 = New System.Windows.Forms.Label
        Me.txtAIOffset0 = New System.Windows.Forms.TextBox
        Me.lblMisAI0 = New System.Windows.Forms.Label
        Me.txtAIOffset1 = New System.Windows.Forms.TextBox
        Me.MiscAiLabel1 = New System.Windows.Forms.Label
        Me.lblCJCOffset = New System.Windows.Forms.Label
        Me.txtCJCOffset = New System.Windows.Forms.TextBox
        Me.CjcLabel = New System.Windows.Forms.Label
        Me.CjcTextBox = New System.Windows.Forms.TextBox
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
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalog1.SuspendLayout()
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog2.SuspendLayout()
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog3.SuspendLayout()
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBurnoutSignal.SuspendLayout()
        CType(Me.picBurnOut6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTabModule.SuspendLayout()
        Me.TabTypeCode.SuspendLayout()
        Me.TabEthernet.SuspendLayout()
        Me.grpPort.SuspendLayout()
        Me.grpIP.SuspendLayout()
        Me.TabAlias.SuspendLayout()
        Me.grpAIAlias.SuspendLayout()
        Me.TabMisc.SuspendLayout()
        Me.grpAIOffset.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.cmdQuickManual)
        Me.picModule.Controls.Add(Me.SSTabAnalog)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpBurnoutSignal)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(768, 602)
        Me.picModule.TabIndex = 5
        '
        'cmdQuickManual
        '
        Me.cmdQuickManual.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdQuickManual.Image = CType(resources.GetObject("cmdQuickManual.Image"), System.Drawing.Image)
        Me.cmdQuickManual.Location = New System.Drawing.Point(708, 29)
        Me.cmdQuickManual.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdQuickManual.Name = "cmdQuickManual"
        Me.cmdQuickManual.Size = New System.Drawing.Size(32, 32)
        Me.cmdQuickManual.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.cmdQuickManual, "Quick Start")
        Me.cmdQuickManual.UseVisualStyleBackColor = True
        '
        'SSTabAnalog
        '
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog1)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog2)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalog3)
        Me.SSTabAnalog.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.SSTabAnalog.Location = New System.Drawing.Point(12, 371)
        Me.SSTabAnalog.Name = "SSTabAnalog"
        Me.SSTabAnalog.SelectedIndex = 0
        Me.SSTabAnalog.Size = New System.Drawing.Size(689, 227)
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
        Me.TabAnalog1.Size = New System.Drawing.Size(681, 200)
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
        Me.GridAI1.Size = New System.Drawing.Size(576, 184)
        Me.GridAI1.TabIndex = 234
        Me.ToolTip1.SetToolTip(Me.GridAI1, "Modbus address")
        '
        'Column1
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 65
        '
        'Column2
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column5.HeaderText = "40113"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 65
        '
        'Column6
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column6.HeaderText = "  "
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column8.HeaderText = "  "
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 26
        '
        'Column9
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column9.HeaderText = "40145"
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 65
        '
        'Column10
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column10.HeaderText = "  "
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 26
        '
        'Column11
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column11.HeaderText = "40161"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 65
        '
        'Column12
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle6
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
        Me.TabAnalog2.Size = New System.Drawing.Size(681, 200)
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GridAI2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column13, Me.Column14, Me.Column15, Me.Column16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.GridAI2.Location = New System.Drawing.Point(10, 8)
        Me.GridAI2.Name = "GridAI2"
        Me.GridAI2.RowHeadersWidth = 60
        Me.GridAI2.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI2.RowTemplate.Height = 20
        Me.GridAI2.RowTemplate.ReadOnly = True
        Me.GridAI2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAI2.Size = New System.Drawing.Size(556, 184)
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
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn17.HeaderText = "40673"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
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
        Me.TabAnalog3.Size = New System.Drawing.Size(681, 200)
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
        Me.GridAI3.Size = New System.Drawing.Size(556, 184)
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
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(747, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'grpBurnoutSignal
        '
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel6)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel7)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel5)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel0)
        Me.grpBurnoutSignal.Controls.Add(Me.AiLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.NoteLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.NoteLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.NoteLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.NoteLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut6)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut7)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut5)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnOutLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnOutLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnOutLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnOutLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut2)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut3)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut0)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut1)
        Me.grpBurnoutSignal.Controls.Add(Me.txtBurnOut)
        Me.grpBurnoutSignal.Controls.Add(Me.lblHexBurnout)
        Me.grpBurnoutSignal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBurnoutSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBurnoutSignal.Location = New System.Drawing.Point(12, 292)
        Me.grpBurnoutSignal.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Name = "grpBurnoutSignal"
        Me.grpBurnoutSignal.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Size = New System.Drawing.Size(480, 74)
        Me.grpBurnoutSignal.TabIndex = 64
        Me.grpBurnoutSignal.TabStop = False
        Me.grpBurnoutSignal.Text = " Burn-out Signal "
        '
        'AiLabel6
        '
        Me.AiLabel6.AutoSize = True
        Me.AiLabel6.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel6.Location = New System.Drawing.Point(68, 40)
        Me.AiLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel6.Name = "AiLabel6"
        Me.AiLabel6.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel6.TabIndex = 149
        Me.AiLabel6.Text = "AI6"
        Me.AiLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel7
        '
        Me.AiLabel7.AutoSize = True
        Me.AiLabel7.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel7.Location = New System.Drawing.Point(29, 40)
        Me.AiLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel7.Name = "AiLabel7"
        Me.AiLabel7.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel7.TabIndex = 148
        Me.AiLabel7.Text = "AI7"
        Me.AiLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel4
        '
        Me.AiLabel4.AutoSize = True
        Me.AiLabel4.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel4.Location = New System.Drawing.Point(146, 40)
        Me.AiLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel4.Name = "AiLabel4"
        Me.AiLabel4.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel4.TabIndex = 147
        Me.AiLabel4.Text = "AI4"
        Me.AiLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel5
        '
        Me.AiLabel5.AutoSize = True
        Me.AiLabel5.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel5.Location = New System.Drawing.Point(107, 40)
        Me.AiLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel5.Name = "AiLabel5"
        Me.AiLabel5.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel5.TabIndex = 146
        Me.AiLabel5.Text = "AI5"
        Me.AiLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel2
        '
        Me.AiLabel2.AutoSize = True
        Me.AiLabel2.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel2.Location = New System.Drawing.Point(224, 40)
        Me.AiLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel2.Name = "AiLabel2"
        Me.AiLabel2.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel2.TabIndex = 145
        Me.AiLabel2.Text = "AI2"
        Me.AiLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel3
        '
        Me.AiLabel3.AutoSize = True
        Me.AiLabel3.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel3.Location = New System.Drawing.Point(185, 40)
        Me.AiLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel3.Name = "AiLabel3"
        Me.AiLabel3.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel3.TabIndex = 144
        Me.AiLabel3.Text = "AI3"
        Me.AiLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel0
        '
        Me.AiLabel0.AutoSize = True
        Me.AiLabel0.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel0.Location = New System.Drawing.Point(302, 40)
        Me.AiLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel0.Name = "AiLabel0"
        Me.AiLabel0.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel0.TabIndex = 143
        Me.AiLabel0.Text = "AI0"
        Me.AiLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AiLabel1
        '
        Me.AiLabel1.AutoSize = True
        Me.AiLabel1.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.AiLabel1.Location = New System.Drawing.Point(263, 40)
        Me.AiLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.AiLabel1.Name = "AiLabel1"
        Me.AiLabel1.Size = New System.Drawing.Size(23, 12)
        Me.AiLabel1.TabIndex = 142
        Me.AiLabel1.Text = "AI1"
        Me.AiLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NoteLabel1
        '
        Me.NoteLabel1.AutoSize = True
        Me.NoteLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.NoteLabel1.Location = New System.Drawing.Point(140, 57)
        Me.NoteLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NoteLabel1.Name = "NoteLabel1"
        Me.NoteLabel1.Size = New System.Drawing.Size(37, 13)
        Me.NoteLabel1.TabIndex = 141
        Me.NoteLabel1.Text = "00069"
        Me.ToolTip1.SetToolTip(Me.NoteLabel1, "Modbus address")
        '
        'NoteLabel2
        '
        Me.NoteLabel2.AutoSize = True
        Me.NoteLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.NoteLabel2.Location = New System.Drawing.Point(101, 57)
        Me.NoteLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NoteLabel2.Name = "NoteLabel2"
        Me.NoteLabel2.Size = New System.Drawing.Size(37, 13)
        Me.NoteLabel2.TabIndex = 140
        Me.NoteLabel2.Text = "00070"
        Me.ToolTip1.SetToolTip(Me.NoteLabel2, "Modbus address")
        '
        'NoteLabel3
        '
        Me.NoteLabel3.AutoSize = True
        Me.NoteLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.NoteLabel3.Location = New System.Drawing.Point(62, 57)
        Me.NoteLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NoteLabel3.Name = "NoteLabel3"
        Me.NoteLabel3.Size = New System.Drawing.Size(37, 13)
        Me.NoteLabel3.TabIndex = 139
        Me.NoteLabel3.Text = "00071"
        Me.ToolTip1.SetToolTip(Me.NoteLabel3, "Modbus address")
        '
        'NoteLabel4
        '
        Me.NoteLabel4.AutoSize = True
        Me.NoteLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.NoteLabel4.Location = New System.Drawing.Point(22, 57)
        Me.NoteLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NoteLabel4.Name = "NoteLabel4"
        Me.NoteLabel4.Size = New System.Drawing.Size(37, 13)
        Me.NoteLabel4.TabIndex = 138
        Me.NoteLabel4.Text = "00072"
        Me.ToolTip1.SetToolTip(Me.NoteLabel4, "Modbus address")
        '
        'picBurnOut6
        '
        Me.picBurnOut6.Image = CType(resources.GetObject("picBurnOut6.Image"), System.Drawing.Image)
        Me.picBurnOut6.Location = New System.Drawing.Point(60, 19)
        Me.picBurnOut6.Name = "picBurnOut6"
        Me.picBurnOut6.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut6.TabIndex = 135
        Me.picBurnOut6.TabStop = False
        '
        'picBurnOut7
        '
        Me.picBurnOut7.Image = CType(resources.GetObject("picBurnOut7.Image"), System.Drawing.Image)
        Me.picBurnOut7.Location = New System.Drawing.Point(21, 19)
        Me.picBurnOut7.Name = "picBurnOut7"
        Me.picBurnOut7.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut7.TabIndex = 134
        Me.picBurnOut7.TabStop = False
        '
        'picBurnOut4
        '
        Me.picBurnOut4.Image = CType(resources.GetObject("picBurnOut4.Image"), System.Drawing.Image)
        Me.picBurnOut4.Location = New System.Drawing.Point(138, 19)
        Me.picBurnOut4.Name = "picBurnOut4"
        Me.picBurnOut4.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut4.TabIndex = 131
        Me.picBurnOut4.TabStop = False
        '
        'picBurnOut5
        '
        Me.picBurnOut5.Image = CType(resources.GetObject("picBurnOut5.Image"), System.Drawing.Image)
        Me.picBurnOut5.Location = New System.Drawing.Point(99, 19)
        Me.picBurnOut5.Name = "picBurnOut5"
        Me.picBurnOut5.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut5.TabIndex = 130
        Me.picBurnOut5.TabStop = False
        '
        'BurnOutLabel1
        '
        Me.BurnOutLabel1.AutoSize = True
        Me.BurnOutLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnOutLabel1.Location = New System.Drawing.Point(296, 57)
        Me.BurnOutLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnOutLabel1.Name = "BurnOutLabel1"
        Me.BurnOutLabel1.Size = New System.Drawing.Size(37, 13)
        Me.BurnOutLabel1.TabIndex = 109
        Me.BurnOutLabel1.Text = "00065"
        Me.ToolTip1.SetToolTip(Me.BurnOutLabel1, "Modbus address")
        '
        'BurnOutLabel2
        '
        Me.BurnOutLabel2.AutoSize = True
        Me.BurnOutLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnOutLabel2.Location = New System.Drawing.Point(257, 57)
        Me.BurnOutLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnOutLabel2.Name = "BurnOutLabel2"
        Me.BurnOutLabel2.Size = New System.Drawing.Size(37, 13)
        Me.BurnOutLabel2.TabIndex = 108
        Me.BurnOutLabel2.Text = "00066"
        Me.ToolTip1.SetToolTip(Me.BurnOutLabel2, "Modbus address")
        '
        'BurnOutLabel3
        '
        Me.BurnOutLabel3.AutoSize = True
        Me.BurnOutLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnOutLabel3.Location = New System.Drawing.Point(218, 57)
        Me.BurnOutLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnOutLabel3.Name = "BurnOutLabel3"
        Me.BurnOutLabel3.Size = New System.Drawing.Size(37, 13)
        Me.BurnOutLabel3.TabIndex = 107
        Me.BurnOutLabel3.Text = "00067"
        Me.ToolTip1.SetToolTip(Me.BurnOutLabel3, "Modbus address")
        '
        'BurnOutLabel4
        '
        Me.BurnOutLabel4.AutoSize = True
        Me.BurnOutLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnOutLabel4.Location = New System.Drawing.Point(178, 57)
        Me.BurnOutLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnOutLabel4.Name = "BurnOutLabel4"
        Me.BurnOutLabel4.Size = New System.Drawing.Size(37, 13)
        Me.BurnOutLabel4.TabIndex = 106
        Me.BurnOutLabel4.Text = "00068"
        Me.ToolTip1.SetToolTip(Me.BurnOutLabel4, "Modbus address")
        '
        'picBurnOut2
        '
        Me.picBurnOut2.Image = CType(resources.GetObject("picBurnOut2.Image"), System.Drawing.Image)
        Me.picBurnOut2.Location = New System.Drawing.Point(216, 19)
        Me.picBurnOut2.Name = "picBurnOut2"
        Me.picBurnOut2.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut2.TabIndex = 103
        Me.picBurnOut2.TabStop = False
        '
        'picBurnOut3
        '
        Me.picBurnOut3.Image = CType(resources.GetObject("picBurnOut3.Image"), System.Drawing.Image)
        Me.picBurnOut3.Location = New System.Drawing.Point(177, 19)
        Me.picBurnOut3.Name = "picBurnOut3"
        Me.picBurnOut3.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut3.TabIndex = 102
        Me.picBurnOut3.TabStop = False
        '
        'picBurnOut0
        '
        Me.picBurnOut0.Image = CType(resources.GetObject("picBurnOut0.Image"), System.Drawing.Image)
        Me.picBurnOut0.Location = New System.Drawing.Point(294, 19)
        Me.picBurnOut0.Name = "picBurnOut0"
        Me.picBurnOut0.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut0.TabIndex = 99
        Me.picBurnOut0.TabStop = False
        '
        'picBurnOut1
        '
        Me.picBurnOut1.Image = CType(resources.GetObject("picBurnOut1.Image"), System.Drawing.Image)
        Me.picBurnOut1.Location = New System.Drawing.Point(255, 19)
        Me.picBurnOut1.Name = "picBurnOut1"
        Me.picBurnOut1.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut1.TabIndex = 98
        Me.picBurnOut1.TabStop = False
        '
        'txtBurnOut
        '
        Me.txtBurnOut.Location = New System.Drawing.Point(354, 34)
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
        Me.lblHexBurnout.Location = New System.Drawing.Point(351, 16)
        Me.lblHexBurnout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexBurnout.Name = "lblHexBurnout"
        Me.lblHexBurnout.Size = New System.Drawing.Size(42, 15)
        Me.lblHexBurnout.TabIndex = 48
        Me.lblHexBurnout.Text = "(Hex)"
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabEthernet)
        Me.SSTabModule.Controls.Add(Me.TabAlias)
        Me.SSTabModule.Controls.Add(Me.TabMisc)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 8)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(427, 282)
        Me.SSTabModule.TabIndex = 25
        '
        'TabTypeCode
        '
        Me.TabTypeCode.BackColor = System.Drawing.SystemColors.Control
        Me.TabTypeCode.Controls.Add(Me.lblTCAI7)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI6)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI5)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI4)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI3)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI2)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI1)
        Me.TabTypeCode.Controls.Add(Me.lblTCAI0)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp7)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp6)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp5)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp4)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp3)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp2)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp1)
        Me.TabTypeCode.Controls.Add(Me.cmdHelp0)
        Me.TabTypeCode.Controls.Add(Me.cboCode7)
        Me.TabTypeCode.Controls.Add(Me.cboCode6)
        Me.TabTypeCode.Controls.Add(Me.cboCode5)
        Me.TabTypeCode.Controls.Add(Me.cboCode4)
        Me.TabTypeCode.Controls.Add(Me.cboCode3)
        Me.TabTypeCode.Controls.Add(Me.cboCode2)
        Me.TabTypeCode.Controls.Add(Me.cboCode1)
        Me.TabTypeCode.Controls.Add(Me.cboCode0)
        Me.TabTypeCode.Controls.Add(Me.cmdUpdateCode)
        Me.TabTypeCode.Controls.Add(Me.cmdRestoreCode)
        Me.TabTypeCode.Location = New System.Drawing.Point(4, 23)
        Me.TabTypeCode.Name = "TabTypeCode"
        Me.TabTypeCode.Size = New System.Drawing.Size(419, 255)
        Me.TabTypeCode.TabIndex = 4
        Me.TabTypeCode.Text = "Analog Input Type Code"
        '
        'lblTCAI7
        '
        Me.lblTCAI7.AutoSize = True
        Me.lblTCAI7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI7.Location = New System.Drawing.Point(98, 189)
        Me.lblTCAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI7.Name = "lblTCAI7"
        Me.lblTCAI7.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI7.TabIndex = 231
        Me.lblTCAI7.Text = "AI7"
        Me.lblTCAI7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI6
        '
        Me.lblTCAI6.AutoSize = True
        Me.lblTCAI6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI6.Location = New System.Drawing.Point(98, 165)
        Me.lblTCAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI6.Name = "lblTCAI6"
        Me.lblTCAI6.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI6.TabIndex = 230
        Me.lblTCAI6.Text = "AI6"
        Me.lblTCAI6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI5
        '
        Me.lblTCAI5.AutoSize = True
        Me.lblTCAI5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI5.Location = New System.Drawing.Point(98, 141)
        Me.lblTCAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI5.Name = "lblTCAI5"
        Me.lblTCAI5.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI5.TabIndex = 229
        Me.lblTCAI5.Text = "AI5"
        Me.lblTCAI5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI4
        '
        Me.lblTCAI4.AutoSize = True
        Me.lblTCAI4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI4.Location = New System.Drawing.Point(98, 117)
        Me.lblTCAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI4.Name = "lblTCAI4"
        Me.lblTCAI4.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI4.TabIndex = 228
        Me.lblTCAI4.Text = "AI4"
        Me.lblTCAI4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI3
        '
        Me.lblTCAI3.AutoSize = True
        Me.lblTCAI3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI3.Location = New System.Drawing.Point(98, 93)
        Me.lblTCAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI3.Name = "lblTCAI3"
        Me.lblTCAI3.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI3.TabIndex = 227
        Me.lblTCAI3.Text = "AI3"
        Me.lblTCAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI2
        '
        Me.lblTCAI2.AutoSize = True
        Me.lblTCAI2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI2.Location = New System.Drawing.Point(98, 69)
        Me.lblTCAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI2.Name = "lblTCAI2"
        Me.lblTCAI2.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI2.TabIndex = 226
        Me.lblTCAI2.Text = "AI2"
        Me.lblTCAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI1
        '
        Me.lblTCAI1.AutoSize = True
        Me.lblTCAI1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI1.Location = New System.Drawing.Point(98, 45)
        Me.lblTCAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI1.Name = "lblTCAI1"
        Me.lblTCAI1.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI1.TabIndex = 225
        Me.lblTCAI1.Text = "AI1"
        Me.lblTCAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI0
        '
        Me.lblTCAI0.AutoSize = True
        Me.lblTCAI0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI0.Location = New System.Drawing.Point(98, 21)
        Me.lblTCAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI0.Name = "lblTCAI0"
        Me.lblTCAI0.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI0.TabIndex = 224
        Me.lblTCAI0.Text = "AI0"
        Me.lblTCAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdHelp7
        '
        Me.cmdHelp7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp7.Location = New System.Drawing.Point(321, 185)
        Me.cmdHelp7.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp7.Name = "cmdHelp7"
        Me.cmdHelp7.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp7.TabIndex = 223
        Me.cmdHelp7.Text = "?"
        Me.cmdHelp7.UseVisualStyleBackColor = True
        '
        'cmdHelp6
        '
        Me.cmdHelp6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp6.Location = New System.Drawing.Point(321, 161)
        Me.cmdHelp6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp6.Name = "cmdHelp6"
        Me.cmdHelp6.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp6.TabIndex = 221
        Me.cmdHelp6.Text = "?"
        Me.cmdHelp6.UseVisualStyleBackColor = True
        '
        'cmdHelp5
        '
        Me.cmdHelp5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp5.Location = New System.Drawing.Point(321, 137)
        Me.cmdHelp5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp5.Name = "cmdHelp5"
        Me.cmdHelp5.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp5.TabIndex = 219
        Me.cmdHelp5.Text = "?"
        Me.cmdHelp5.UseVisualStyleBackColor = True
        '
        'cmdHelp4
        '
        Me.cmdHelp4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp4.Location = New System.Drawing.Point(321, 113)
        Me.cmdHelp4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp4.Name = "cmdHelp4"
        Me.cmdHelp4.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp4.TabIndex = 217
        Me.cmdHelp4.Text = "?"
        Me.cmdHelp4.UseVisualStyleBackColor = True
        '
        'cmdHelp3
        '
        Me.cmdHelp3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp3.Location = New System.Drawing.Point(321, 89)
        Me.cmdHelp3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp3.Name = "cmdHelp3"
        Me.cmdHelp3.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp3.TabIndex = 215
        Me.cmdHelp3.Text = "?"
        Me.cmdHelp3.UseVisualStyleBackColor = True
        '
        'cmdHelp2
        '
        Me.cmdHelp2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp2.Location = New System.Drawing.Point(321, 65)
        Me.cmdHelp2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp2.Name = "cmdHelp2"
        Me.cmdHelp2.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp2.TabIndex = 213
        Me.cmdHelp2.Text = "?"
        Me.cmdHelp2.UseVisualStyleBackColor = True
        '
        'cmdHelp1
        '
        Me.cmdHelp1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp1.Location = New System.Drawing.Point(321, 41)
        Me.cmdHelp1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp1.Name = "cmdHelp1"
        Me.cmdHelp1.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp1.TabIndex = 211
        Me.cmdHelp1.Text = "?"
        Me.cmdHelp1.UseVisualStyleBackColor = True
        '
        'cmdHelp0
        '
        Me.cmdHelp0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdHelp0.Location = New System.Drawing.Point(321, 17)
        Me.cmdHelp0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdHelp0.Name = "cmdHelp0"
        Me.cmdHelp0.Size = New System.Drawing.Size(20, 21)
        Me.cmdHelp0.TabIndex = 209
        Me.cmdHelp0.Text = "?"
        Me.cmdHelp0.UseVisualStyleBackColor = True
        '
        'cboCode7
        '
        Me.cboCode7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode7.FormattingEnabled = True
        Me.cboCode7.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode7.Location = New System.Drawing.Point(127, 185)
        Me.cboCode7.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode7.Name = "cboCode7"
        Me.cboCode7.Size = New System.Drawing.Size(190, 22)
        Me.cboCode7.TabIndex = 222
        '
        'cboCode6
        '
        Me.cboCode6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode6.FormattingEnabled = True
        Me.cboCode6.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode6.Location = New System.Drawing.Point(127, 161)
        Me.cboCode6.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode6.Name = "cboCode6"
        Me.cboCode6.Size = New System.Drawing.Size(190, 22)
        Me.cboCode6.TabIndex = 220
        '
        'cboCode5
        '
        Me.cboCode5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode5.FormattingEnabled = True
        Me.cboCode5.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode5.Location = New System.Drawing.Point(127, 137)
        Me.cboCode5.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode5.Name = "cboCode5"
        Me.cboCode5.Size = New System.Drawing.Size(190, 22)
        Me.cboCode5.TabIndex = 218
        '
        'cboCode4
        '
        Me.cboCode4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode4.FormattingEnabled = True
        Me.cboCode4.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode4.Location = New System.Drawing.Point(127, 113)
        Me.cboCode4.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode4.Name = "cboCode4"
        Me.cboCode4.Size = New System.Drawing.Size(190, 22)
        Me.cboCode4.TabIndex = 216
        '
        'cboCode3
        '
        Me.cboCode3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode3.FormattingEnabled = True
        Me.cboCode3.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode3.Location = New System.Drawing.Point(127, 89)
        Me.cboCode3.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode3.Name = "cboCode3"
        Me.cboCode3.Size = New System.Drawing.Size(190, 22)
        Me.cboCode3.TabIndex = 214
        '
        'cboCode2
        '
        Me.cboCode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode2.FormattingEnabled = True
        Me.cboCode2.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode2.Location = New System.Drawing.Point(127, 65)
        Me.cboCode2.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode2.Name = "cboCode2"
        Me.cboCode2.Size = New System.Drawing.Size(190, 22)
        Me.cboCode2.TabIndex = 212
        '
        'cboCode1
        '
        Me.cboCode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode1.FormattingEnabled = True
        Me.cboCode1.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode1.Location = New System.Drawing.Point(127, 41)
        Me.cboCode1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode1.Name = "cboCode1"
        Me.cboCode1.Size = New System.Drawing.Size(190, 22)
        Me.cboCode1.TabIndex = 210
        '
        'cboCode0
        '
        Me.cboCode0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode0.FormattingEnabled = True
        Me.cboCode0.Items.AddRange(New Object() {"4~20 mA", "0~20 mA", "J (-210~760 °C)", "K (-270~1370 °C)", "T (-270~400 °C)", "E (-270~1000 °C)", "R (0~1750 °C)", "S (0~1750 °C)", "B (0~1800 °C)", "10K-2 Thermistor (0~+100 °C)", "10K-3 Thermistor (0~+100 °C)", "6.8K Thermistor (-10~+100 °C)", "4.7K Thermistor (-10~+100 °C)", "3.3K Thermistor (-20~+100 °C)", "3K Thermistor (-20~+100 °C)", "2.7K Thermistor (-20~+100 °C)", "2.252K Thermistor (-20~+100 °C)", "2.1K Thermistor (-30~+100 °C)", "2K Thermistor (-30~+100 °C)", "1.5K Thermistor (-40~+100 °C)", "1K Thermistor (-40~+100 °C)"})
        Me.cboCode0.Location = New System.Drawing.Point(127, 17)
        Me.cboCode0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode0.Name = "cboCode0"
        Me.cboCode0.Size = New System.Drawing.Size(190, 22)
        Me.cboCode0.TabIndex = 208
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCode.Location = New System.Drawing.Point(227, 216)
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
        Me.cmdRestoreCode.Location = New System.Drawing.Point(127, 216)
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
        Me.TabEthernet.Controls.Add(Me.lblAutoSec)
        Me.TabEthernet.Controls.Add(Me.lblAuto)
        Me.TabEthernet.Controls.Add(Me.chkAuto)
        Me.TabEthernet.Controls.Add(Me.txtAuto)
        Me.TabEthernet.Controls.Add(Me.txtPassword)
        Me.TabEthernet.Controls.Add(Me.txtRPort)
        Me.TabEthernet.Controls.Add(Me.lblRPort)
        Me.TabEthernet.Controls.Add(Me.lnkToIP)
        Me.TabEthernet.Controls.Add(Me.txtSSID)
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
        Me.TabEthernet.Size = New System.Drawing.Size(419, 255)
        Me.TabEthernet.TabIndex = 6
        Me.TabEthernet.Text = " Ethernet Settings"
        '
        'lblAutoSec
        '
        Me.lblAutoSec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAutoSec.AutoSize = True
        Me.lblAutoSec.Location = New System.Drawing.Point(381, 77)
        Me.lblAutoSec.Name = "lblAutoSec"
        Me.lblAutoSec.Size = New System.Drawing.Size(25, 14)
        Me.lblAutoSec.TabIndex = 259
        Me.lblAutoSec.Text = "sec"
        Me.lblAutoSec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAuto
        '
        Me.lblAuto.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAuto.Location = New System.Drawing.Point(214, 77)
        Me.lblAuto.Name = "lblAuto"
        Me.lblAuto.Size = New System.Drawing.Size(90, 15)
        Me.lblAuto.TabIndex = 258
        Me.lblAuto.Text = "Auto Reconnect"
        Me.lblAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Location = New System.Drawing.Point(307, 78)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(15, 14)
        Me.chkAuto.TabIndex = 257
        Me.chkAuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtAuto
        '
        Me.txtAuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuto.Location = New System.Drawing.Point(326, 74)
        Me.txtAuto.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAuto.MaxLength = 3
        Me.txtAuto.Name = "txtAuto"
        Me.txtAuto.Size = New System.Drawing.Size(54, 21)
        Me.txtAuto.TabIndex = 256
        Me.ToolTip1.SetToolTip(Me.txtAuto, "30 ~ 600")
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(246, 105)
        Me.txtPassword.MaxLength = 64
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(30, 20)
        Me.txtPassword.TabIndex = 246
        Me.txtPassword.Visible = False
        '
        'txtRPort
        '
        Me.txtRPort.Location = New System.Drawing.Point(336, 105)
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
        Me.lblRPort.Location = New System.Drawing.Point(287, 108)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(46, 15)
        Me.lblRPort.TabIndex = 251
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
        Me.lnkToIP.TabIndex = 249
        Me.lnkToIP.TabStop = True
        Me.lnkToIP.Text = "http://192.168.1.1"
        '
        'txtSSID
        '
        Me.txtSSID.Location = New System.Drawing.Point(89, 15)
        Me.txtSSID.MaxLength = 32
        Me.txtSSID.Name = "txtSSID"
        Me.txtSSID.Size = New System.Drawing.Size(189, 20)
        Me.txtSSID.TabIndex = 245
        Me.ToolTip1.SetToolTip(Me.txtSSID, "Enter 1 numeric or character at least")
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.Location = New System.Drawing.Point(154, 108)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(90, 15)
        Me.lblPassword.TabIndex = 248
        Me.lblPassword.Text = "Verified Codes"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblPassword.Visible = False
        '
        'lblSSID
        '
        Me.lblSSID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSSID.Location = New System.Drawing.Point(12, 18)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(76, 15)
        Me.lblSSID.TabIndex = 247
        Me.lblSSID.Text = "Description"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPort
        '
        Me.grpPort.Controls.Add(Me.txtLPort)
        Me.grpPort.Controls.Add(Me.lblLPort)
        Me.grpPort.Location = New System.Drawing.Point(257, 132)
        Me.grpPort.Name = "grpPort"
        Me.grpPort.Size = New System.Drawing.Size(133, 65)
        Me.grpPort.TabIndex = 239
        Me.grpPort.TabStop = False
        Me.grpPort.Text = " Port "
        '
        'txtLPort
        '
        Me.txtLPort.Location = New System.Drawing.Point(62, 25)
        Me.txtLPort.MaxLength = 5
        Me.txtLPort.Name = "txtLPort"
        Me.txtLPort.Size = New System.Drawing.Size(51, 20)
        Me.txtLPort.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtLPort, "1 ~ 65535")
        '
        'lblLPort
        '
        Me.lblLPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLPort.Location = New System.Drawing.Point(16, 28)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(46, 15)
        Me.lblLPort.TabIndex = 107
        Me.lblLPort.Text = "Local"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateEthernet
        '
        Me.cmdUpdateEthernet.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateEthernet.Location = New System.Drawing.Point(330, 212)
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
        Me.cmdRestoreEthernet.Location = New System.Drawing.Point(255, 212)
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
        Me.cboProtocolEthernet.Location = New System.Drawing.Point(89, 43)
        Me.cboProtocolEthernet.Name = "cboProtocolEthernet"
        Me.cboProtocolEthernet.Size = New System.Drawing.Size(156, 22)
        Me.cboProtocolEthernet.TabIndex = 234
        '
        'lblProtocolEthernet
        '
        Me.lblProtocolEthernet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblProtocolEthernet.Location = New System.Drawing.Point(28, 47)
        Me.lblProtocolEthernet.Name = "lblProtocolEthernet"
        Me.lblProtocolEthernet.Size = New System.Drawing.Size(60, 15)
        Me.lblProtocolEthernet.TabIndex = 244
        Me.lblProtocolEthernet.Text = "Protocol"
        Me.lblProtocolEthernet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(326, 44)
        Me.txtID.MaxLength = 3
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(54, 20)
        Me.txtID.TabIndex = 233
        '
        'lblID
        '
        Me.lblID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblID.Location = New System.Drawing.Point(268, 47)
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
        Me.optUseIP.Location = New System.Drawing.Point(36, 129)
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
        Me.optDHCP.Location = New System.Drawing.Point(36, 107)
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
        Me.grpIP.Location = New System.Drawing.Point(25, 132)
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
        Me.txtMAC.Location = New System.Drawing.Point(89, 74)
        Me.txtMAC.Name = "txtMAC"
        Me.txtMAC.ReadOnly = True
        Me.txtMAC.Size = New System.Drawing.Size(120, 20)
        Me.txtMAC.TabIndex = 235
        Me.txtMAC.TabStop = False
        '
        'lblMAC
        '
        Me.lblMAC.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMAC.Location = New System.Drawing.Point(9, 77)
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
        Me.TabAlias.Controls.Add(Me.grpAIAlias)
        Me.TabAlias.Controls.Add(Me.cmdRestoreAlias)
        Me.TabAlias.Controls.Add(Me.cmdUpdateAlias)
        Me.TabAlias.Location = New System.Drawing.Point(4, 23)
        Me.TabAlias.Name = "TabAlias"
        Me.TabAlias.Size = New System.Drawing.Size(419, 255)
        Me.TabAlias.TabIndex = 7
        Me.TabAlias.Text = "Alias Name"
        '
        'cmdClearAlias
        '
        Me.cmdClearAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdClearAlias.Location = New System.Drawing.Point(82, 198)
        Me.cmdClearAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdClearAlias.Name = "cmdClearAlias"
        Me.cmdClearAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdClearAlias.TabIndex = 173
        Me.cmdClearAlias.Text = "Clear"
        Me.cmdClearAlias.UseVisualStyleBackColor = True
        '
        'cmdDefaultAlias
        '
        Me.cmdDefaultAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdDefaultAlias.Location = New System.Drawing.Point(146, 198)
        Me.cmdDefaultAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdDefaultAlias.Name = "cmdDefaultAlias"
        Me.cmdDefaultAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdDefaultAlias.TabIndex = 172
        Me.cmdDefaultAlias.Text = "Default"
        Me.cmdDefaultAlias.UseVisualStyleBackColor = True
        '
        'grpAIAlias
        '
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias7)
        Me.grpAIAlias.Controls.Add(Me.lblAAI7)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias6)
        Me.grpAIAlias.Controls.Add(Me.lblAAI6)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias5)
        Me.grpAIAlias.Controls.Add(Me.lblAAI5)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias4)
        Me.grpAIAlias.Controls.Add(Me.lblAAI4)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias0)
        Me.grpAIAlias.Controls.Add(Me.lblAAI0)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias1)
        Me.grpAIAlias.Controls.Add(Me.lblAAI1)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias2)
        Me.grpAIAlias.Controls.Add(Me.lblAAI2)
        Me.grpAIAlias.Controls.Add(Me.txtAIAlias3)
        Me.grpAIAlias.Controls.Add(Me.lblAAI3)
        Me.grpAIAlias.Location = New System.Drawing.Point(13, 23)
        Me.grpAIAlias.Name = "grpAIAlias"
        Me.grpAIAlias.Size = New System.Drawing.Size(393, 95)
        Me.grpAIAlias.TabIndex = 179
        Me.grpAIAlias.TabStop = False
        Me.grpAIAlias.Text = " Analog Input "
        '
        'txtAIAlias7
        '
        Me.txtAIAlias7.Location = New System.Drawing.Point(320, 58)
        Me.txtAIAlias7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias7.MaxLength = 8
        Me.txtAIAlias7.Name = "txtAIAlias7"
        Me.txtAIAlias7.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias7.TabIndex = 169
        '
        'lblAAI7
        '
        Me.lblAAI7.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI7.Location = New System.Drawing.Point(292, 61)
        Me.lblAAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI7.Name = "lblAAI7"
        Me.lblAAI7.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI7.TabIndex = 184
        Me.lblAAI7.Text = "AI 7"
        Me.lblAAI7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias6
        '
        Me.txtAIAlias6.Location = New System.Drawing.Point(224, 58)
        Me.txtAIAlias6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias6.MaxLength = 8
        Me.txtAIAlias6.Name = "txtAIAlias6"
        Me.txtAIAlias6.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias6.TabIndex = 168
        '
        'lblAAI6
        '
        Me.lblAAI6.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI6.Location = New System.Drawing.Point(196, 61)
        Me.lblAAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI6.Name = "lblAAI6"
        Me.lblAAI6.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI6.TabIndex = 183
        Me.lblAAI6.Text = "AI 6"
        Me.lblAAI6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias5
        '
        Me.txtAIAlias5.Location = New System.Drawing.Point(128, 58)
        Me.txtAIAlias5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias5.MaxLength = 8
        Me.txtAIAlias5.Name = "txtAIAlias5"
        Me.txtAIAlias5.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias5.TabIndex = 167
        '
        'lblAAI5
        '
        Me.lblAAI5.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI5.Location = New System.Drawing.Point(100, 61)
        Me.lblAAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI5.Name = "lblAAI5"
        Me.lblAAI5.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI5.TabIndex = 182
        Me.lblAAI5.Text = "AI 5"
        Me.lblAAI5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias4
        '
        Me.txtAIAlias4.Location = New System.Drawing.Point(32, 58)
        Me.txtAIAlias4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias4.MaxLength = 8
        Me.txtAIAlias4.Name = "txtAIAlias4"
        Me.txtAIAlias4.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias4.TabIndex = 165
        '
        'lblAAI4
        '
        Me.lblAAI4.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI4.Location = New System.Drawing.Point(4, 61)
        Me.lblAAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI4.Name = "lblAAI4"
        Me.lblAAI4.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI4.TabIndex = 181
        Me.lblAAI4.Text = "AI 4"
        Me.lblAAI4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias0
        '
        Me.txtAIAlias0.Location = New System.Drawing.Point(32, 25)
        Me.txtAIAlias0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias0.MaxLength = 8
        Me.txtAIAlias0.Name = "txtAIAlias0"
        Me.txtAIAlias0.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias0.TabIndex = 161
        '
        'lblAAI0
        '
        Me.lblAAI0.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI0.Location = New System.Drawing.Point(4, 28)
        Me.lblAAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI0.Name = "lblAAI0"
        Me.lblAAI0.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI0.TabIndex = 168
        Me.lblAAI0.Text = "AI 0"
        Me.lblAAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias1
        '
        Me.txtAIAlias1.Location = New System.Drawing.Point(128, 25)
        Me.txtAIAlias1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias1.MaxLength = 8
        Me.txtAIAlias1.Name = "txtAIAlias1"
        Me.txtAIAlias1.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias1.TabIndex = 162
        '
        'lblAAI1
        '
        Me.lblAAI1.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI1.Location = New System.Drawing.Point(100, 28)
        Me.lblAAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI1.Name = "lblAAI1"
        Me.lblAAI1.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI1.TabIndex = 167
        Me.lblAAI1.Text = "AI 1"
        Me.lblAAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias2
        '
        Me.txtAIAlias2.Location = New System.Drawing.Point(224, 25)
        Me.txtAIAlias2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias2.MaxLength = 8
        Me.txtAIAlias2.Name = "txtAIAlias2"
        Me.txtAIAlias2.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias2.TabIndex = 163
        '
        'lblAAI2
        '
        Me.lblAAI2.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI2.Location = New System.Drawing.Point(196, 28)
        Me.lblAAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAAI2.Name = "lblAAI2"
        Me.lblAAI2.Size = New System.Drawing.Size(29, 15)
        Me.lblAAI2.TabIndex = 166
        Me.lblAAI2.Text = "AI 2"
        Me.lblAAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIAlias3
        '
        Me.txtAIAlias3.Location = New System.Drawing.Point(320, 25)
        Me.txtAIAlias3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIAlias3.MaxLength = 8
        Me.txtAIAlias3.Name = "txtAIAlias3"
        Me.txtAIAlias3.Size = New System.Drawing.Size(62, 20)
        Me.txtAIAlias3.TabIndex = 164
        '
        'lblAAI3
        '
        Me.lblAAI3.Font = New System.Drawing.Font("Times New Roman", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAAI3.Location = New System.Drawing.Point(292, 28)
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
        Me.cmdRestoreAlias.Location = New System.Drawing.Point(210, 198)
        Me.cmdRestoreAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdRestoreAlias.Name = "cmdRestoreAlias"
        Me.cmdRestoreAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreAlias.TabIndex = 171
        Me.cmdRestoreAlias.Text = "Restore"
        Me.cmdRestoreAlias.UseVisualStyleBackColor = True
        '
        'cmdUpdateAlias
        '
        Me.cmdUpdateAlias.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdUpdateAlias.Location = New System.Drawing.Point(274, 198)
        Me.cmdUpdateAlias.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdUpdateAlias.Name = "cmdUpdateAlias"
        Me.cmdUpdateAlias.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateAlias.TabIndex = 170
        Me.cmdUpdateAlias.Text = "Update"
        Me.cmdUpdateAlias.UseVisualStyleBackColor = True
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.cmdUpdateMisc)
        Me.TabMisc.Controls.Add(Me.cmdRestoreMisc)
        Me.TabMisc.Controls.Add(Me.lblDeg01)
        Me.TabMisc.Controls.Add(Me.lblDeg00)
        Me.TabMisc.Controls.Add(Me.grpAIOffset)
        Me.TabMisc.Controls.Add(Me.lblCJCOffset)
        Me.TabMisc.Controls.Add(Me.txtCJCOffset)
        Me.TabMisc.Controls.Add(Me.CjcLabel)
        Me.TabMisc.Controls.Add(Me.CjcTextBox)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(419, 255)
        Me.TabMisc.TabIndex = 8
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(224, 216)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 205
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(133, 216)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 204
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'lblDeg01
        '
        Me.lblDeg01.AutoSize = True
        Me.lblDeg01.Location = New System.Drawing.Point(323, 17)
        Me.lblDeg01.Name = "lblDeg01"
        Me.lblDeg01.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg01.TabIndex = 210
        Me.lblDeg01.Text = "°C"
        '
        'lblDeg00
        '
        Me.lblDeg00.AutoSize = True
        Me.lblDeg00.Location = New System.Drawing.Point(164, 17)
        Me.lblDeg00.Name = "lblDeg00"
        Me.lblDeg00.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg00.TabIndex = 209
        Me.lblDeg00.Text = "°C"
        '
        'grpAIOffset
        '
        Me.grpAIOffset.Controls.Add(Me.lblMisceCalibration)
        Me.grpAIOffset.Controls.Add(Me.lblDeg7)
        Me.grpAIOffset.Controls.Add(Me.lblDeg6)
        Me.grpAIOffset.Controls.Add(Me.lblDeg5)
        Me.grpAIOffset.Controls.Add(Me.lblDeg4)
        Me.grpAIOffset.Controls.Add(Me.lblDeg3)
        Me.grpAIOffset.Controls.Add(Me.lblDeg2)
        Me.grpAIOffset.Controls.Add(Me.lblDeg1)
        Me.grpAIOffset.Controls.Add(Me.lblDeg0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset7)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI7)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset6)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI6)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset2)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI2)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset3)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI3)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset5)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI5)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset4)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI4)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset0)
        Me.grpAIOffset.Controls.Add(Me.lblMisAI0)
        Me.grpAIOffset.Controls.Add(Me.txtAIOffset1)
        Me.grpAIOffset.Controls.Add(Me.MiscAiLabel1)
        Me.grpAIOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAIOffset.Location = New System.Drawing.Point(74, 46)
        Me.grpAIOffset.Name = "grpAIOffset"
        Me.grpAIOffset.Size = New System.Drawing.Size(269, 160)
        Me.grpAIOffset.TabIndex = 208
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
        'lblDeg7
        '
        Me.lblDeg7.AutoSize = True
        Me.lblDeg7.Location = New System.Drawing.Point(218, 131)
        Me.lblDeg7.Name = "lblDeg7"
        Me.lblDeg7.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg7.TabIndex = 206
        Me.lblDeg7.Text = "mA/°C"
        '
        'lblDeg6
        '
        Me.lblDeg6.AutoSize = True
        Me.lblDeg6.Location = New System.Drawing.Point(218, 104)
        Me.lblDeg6.Name = "lblDeg6"
        Me.lblDeg6.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg6.TabIndex = 205
        Me.lblDeg6.Text = "mA/°C"
        '
        'lblDeg5
        '
        Me.lblDeg5.AutoSize = True
        Me.lblDeg5.Location = New System.Drawing.Point(218, 77)
        Me.lblDeg5.Name = "lblDeg5"
        Me.lblDeg5.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg5.TabIndex = 204
        Me.lblDeg5.Text = "mA/°C"
        '
        'lblDeg4
        '
        Me.lblDeg4.AutoSize = True
        Me.lblDeg4.Location = New System.Drawing.Point(218, 50)
        Me.lblDeg4.Name = "lblDeg4"
        Me.lblDeg4.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg4.TabIndex = 203
        Me.lblDeg4.Text = "mA/°C"
        '
        'lblDeg3
        '
        Me.lblDeg3.AutoSize = True
        Me.lblDeg3.Location = New System.Drawing.Point(91, 131)
        Me.lblDeg3.Name = "lblDeg3"
        Me.lblDeg3.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg3.TabIndex = 202
        Me.lblDeg3.Text = "mA/°C"
        '
        'lblDeg2
        '
        Me.lblDeg2.AutoSize = True
        Me.lblDeg2.Location = New System.Drawing.Point(91, 104)
        Me.lblDeg2.Name = "lblDeg2"
        Me.lblDeg2.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg2.TabIndex = 201
        Me.lblDeg2.Text = "mA/°C"
        '
        'lblDeg1
        '
        Me.lblDeg1.AutoSize = True
        Me.lblDeg1.Location = New System.Drawing.Point(91, 77)
        Me.lblDeg1.Name = "lblDeg1"
        Me.lblDeg1.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg1.TabIndex = 200
        Me.lblDeg1.Text = "mA/°C"
        '
        'lblDeg0
        '
        Me.lblDeg0.AutoSize = True
        Me.lblDeg0.Location = New System.Drawing.Point(91, 50)
        Me.lblDeg0.Name = "lblDeg0"
        Me.lblDeg0.Size = New System.Drawing.Size(37, 14)
        Me.lblDeg0.TabIndex = 199
        Me.lblDeg0.Text = "mA/°C"
        '
        'txtAIOffset7
        '
        Me.txtAIOffset7.Location = New System.Drawing.Point(168, 128)
        Me.txtAIOffset7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset7.MaxLength = 8
        Me.txtAIOffset7.Name = "txtAIOffset7"
        Me.txtAIOffset7.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset7.TabIndex = 9
        '
        'lblMisAI7
        '
        Me.lblMisAI7.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI7.Location = New System.Drawing.Point(140, 131)
        Me.lblMisAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI7.Name = "lblMisAI7"
        Me.lblMisAI7.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI7.TabIndex = 198
        Me.lblMisAI7.Text = "AI7"
        Me.lblMisAI7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset6
        '
        Me.txtAIOffset6.Location = New System.Drawing.Point(41, 128)
        Me.txtAIOffset6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset6.MaxLength = 8
        Me.txtAIOffset6.Name = "txtAIOffset6"
        Me.txtAIOffset6.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset6.TabIndex = 8
        '
        'lblMisAI6
        '
        Me.lblMisAI6.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI6.Location = New System.Drawing.Point(13, 131)
        Me.lblMisAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI6.Name = "lblMisAI6"
        Me.lblMisAI6.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI6.TabIndex = 197
        Me.lblMisAI6.Text = "AI6"
        Me.lblMisAI6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset2
        '
        Me.txtAIOffset2.Location = New System.Drawing.Point(41, 74)
        Me.txtAIOffset2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset2.MaxLength = 8
        Me.txtAIOffset2.Name = "txtAIOffset2"
        Me.txtAIOffset2.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset2.TabIndex = 4
        '
        'lblMisAI2
        '
        Me.lblMisAI2.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI2.Location = New System.Drawing.Point(13, 77)
        Me.lblMisAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI2.Name = "lblMisAI2"
        Me.lblMisAI2.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI2.TabIndex = 194
        Me.lblMisAI2.Text = "AI2"
        Me.lblMisAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset3
        '
        Me.txtAIOffset3.Location = New System.Drawing.Point(168, 74)
        Me.txtAIOffset3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset3.MaxLength = 8
        Me.txtAIOffset3.Name = "txtAIOffset3"
        Me.txtAIOffset3.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset3.TabIndex = 5
        '
        'lblMisAI3
        '
        Me.lblMisAI3.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI3.Location = New System.Drawing.Point(140, 77)
        Me.lblMisAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI3.Name = "lblMisAI3"
        Me.lblMisAI3.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI3.TabIndex = 193
        Me.lblMisAI3.Text = "AI3"
        Me.lblMisAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset5
        '
        Me.txtAIOffset5.Location = New System.Drawing.Point(168, 101)
        Me.txtAIOffset5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset5.MaxLength = 8
        Me.txtAIOffset5.Name = "txtAIOffset5"
        Me.txtAIOffset5.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset5.TabIndex = 7
        '
        'lblMisAI5
        '
        Me.lblMisAI5.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI5.Location = New System.Drawing.Point(140, 104)
        Me.lblMisAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI5.Name = "lblMisAI5"
        Me.lblMisAI5.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI5.TabIndex = 190
        Me.lblMisAI5.Text = "AI5"
        Me.lblMisAI5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset4
        '
        Me.txtAIOffset4.Location = New System.Drawing.Point(41, 101)
        Me.txtAIOffset4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset4.MaxLength = 8
        Me.txtAIOffset4.Name = "txtAIOffset4"
        Me.txtAIOffset4.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset4.TabIndex = 6
        '
        'lblMisAI4
        '
        Me.lblMisAI4.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI4.Location = New System.Drawing.Point(13, 104)
        Me.lblMisAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI4.Name = "lblMisAI4"
        Me.lblMisAI4.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI4.TabIndex = 189
        Me.lblMisAI4.Text = "AI4"
        Me.lblMisAI4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset0
        '
        Me.txtAIOffset0.Location = New System.Drawing.Point(41, 47)
        Me.txtAIOffset0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset0.MaxLength = 8
        Me.txtAIOffset0.Name = "txtAIOffset0"
        Me.txtAIOffset0.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset0.TabIndex = 2
        '
        'lblMisAI0
        '
        Me.lblMisAI0.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI0.Location = New System.Drawing.Point(13, 50)
        Me.lblMisAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI0.Name = "lblMisAI0"
        Me.lblMisAI0.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI0.TabIndex = 188
        Me.lblMisAI0.Text = "AI0"
        Me.lblMisAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAIOffset1
        '
        Me.txtAIOffset1.Location = New System.Drawing.Point(168, 47)
        Me.txtAIOffset1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAIOffset1.MaxLength = 8
        Me.txtAIOffset1.Name = "txtAIOffset1"
        Me.txtAIOffset1.Size = New System.Drawing.Size(50, 20)
        Me.txtAIOffset1.TabIndex = 3
        '
        'MiscAiLabel1
        '
        Me.MiscAiLabel1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.MiscAiLabel1.Location = New System.Drawing.Point(140, 50)
        Me.MiscAiLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MiscAiLabel1.Name = "MiscAiLabel1"
        Me.MiscAiLabel1.Size = New System.Drawing.Size(29, 15)
        Me.MiscAiLabel1.TabIndex = 186
        Me.MiscAiLabel1.Text = "AI1"
        Me.MiscAiLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCJCOffset
        '
        Me.lblCJCOffset.AutoSize = True
        Me.lblCJCOffset.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCJCOffset.Location = New System.Drawing.Point(201, 17)
        Me.lblCJCOffset.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCJCOffset.Name = "lblCJCOffset"
        Me.lblCJCOffset.Size = New System.Drawing.Size(60, 14)
        Me.lblCJCOffset.TabIndex = 207
        Me.lblCJCOffset.Text = "CJC Offset"
        '
        'txtCJCOffset
        '
        Me.txtCJCOffset.Location = New System.Drawing.Point(261, 14)
        Me.txtCJCOffset.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCJCOffset.Name = "txtCJCOffset"
        Me.txtCJCOffset.Size = New System.Drawing.Size(62, 20)
        Me.txtCJCOffset.TabIndex = 203
        '
        'CjcLabel
        '
        Me.CjcLabel.AutoSize = True
        Me.CjcLabel.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.CjcLabel.Location = New System.Drawing.Point(76, 17)
        Me.CjcLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CjcLabel.Name = "CjcLabel"
        Me.CjcLabel.Size = New System.Drawing.Size(26, 14)
        Me.CjcLabel.TabIndex = 206
        Me.CjcLabel.Text = "CJC"
        '
        'CjcTextBox
        '
        Me.CjcTextBox.Enabled = False
        Me.CjcTextBox.Location = New System.Drawing.Point(102, 14)
        Me.CjcTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.CjcTextBox.Name = "CjcTextBox"
        Me.CjcTextBox.ReadOnly = True
        Me.CjcTextBox.Size = New System.Drawing.Size(62, 20)
        Me.CjcTextBox.TabIndex = 202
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
        Me.grpARModules.Text = " 1819 Modbus "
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
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(141, 35)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 99
        Me.lblDec.Text = "Dec"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(75, 35)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 98
        Me.lblHex.Text = "Hex"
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
        'ModuleSettingsForm11
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "ModuleSettingsForm11"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalog1.ResumeLayout(False)
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog2.ResumeLayout(False)
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog3.ResumeLayout(False)
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBurnoutSignal.ResumeLayout(False)
        Me.grpBurnoutSignal.PerformLayout()
        CType(Me.picBurnOut6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabTypeCode.ResumeLayout(False)
        Me.TabTypeCode.PerformLayout()
        Me.TabEthernet.ResumeLayout(False)
        Me.TabEthernet.PerformLayout()
        Me.grpPort.ResumeLayout(False)
        Me.grpPort.PerformLayout()
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        Me.TabAlias.ResumeLayout(False)
        Me.grpAIAlias.ResumeLayout(False)
        Me.grpAIAlias.PerformLayout()
        Me.TabMisc.ResumeLayout(False)
        Me.TabMisc.PerformLayout()
        Me.grpAIOffset.ResumeLayout(False)
        Me.grpAIOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
