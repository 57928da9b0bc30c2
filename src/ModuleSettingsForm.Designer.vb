Partial Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm))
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
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.DigitalOutputGroup = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtDO = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.cmdDO0 = New System.Windows.Forms.Button
        Me.cmdDO1 = New System.Windows.Forms.Button
        Me.DigitalInputGroup = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdDI1 = New System.Windows.Forms.Label
        Me.picDI0 = New System.Windows.Forms.PictureBox
        Me.picDI1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.grpBurnoutSignal = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.picBurnOut2 = New System.Windows.Forms.PictureBox
        Me.picBurnOut3 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.picBurnOut0 = New System.Windows.Forms.PictureBox
        Me.picBurnOut1 = New System.Windows.Forms.PictureBox
        Me.txtBurnOut = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.AnalogOutputGroup = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtAQ1 = New System.Windows.Forms.TextBox
        Me.txtAQ0 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.AnalogQueryButtonOne = New System.Windows.Forms.Button
        Me.AnalogQueryButtonZero = New System.Windows.Forms.Button
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabSettings = New System.Windows.Forms.TabPage
        Me.cmdUpdatePODO = New System.Windows.Forms.Button
        Me.cmdRestorePODO = New System.Windows.Forms.Button
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.grpPODO = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAQ1POAO = New System.Windows.Forms.TextBox
        Me.txtAQ0POAO = New System.Windows.Forms.TextBox
        Me.cmdPowerOnDO0 = New System.Windows.Forms.Button
        Me.cmdPowerOnDO1 = New System.Windows.Forms.Button
        Me.grpCFS = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAQ1CFS = New System.Windows.Forms.TextBox
        Me.txtAQ0CFS = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmdCommFailSafe0 = New System.Windows.Forms.Button
        Me.cmdCommFailSafe1 = New System.Windows.Forms.Button
        Me.TabTypeCode = New System.Windows.Forms.TabPage
        Me.cmdUpdateCodeOutput = New System.Windows.Forms.Button
        Me.cmdRestoreCodeOutput = New System.Windows.Forms.Button
        Me.grpOutputType = New System.Windows.Forms.GroupBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.cboCodeOut1 = New System.Windows.Forms.ComboBox
        Me.cboCodeOut0 = New System.Windows.Forms.ComboBox
        Me.grpInputType = New System.Windows.Forms.GroupBox
        Me.cboCode3 = New System.Windows.Forms.ComboBox
        Me.cboCode2 = New System.Windows.Forms.ComboBox
        Me.cboCode1 = New System.Windows.Forms.ComboBox
        Me.cboCode0 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmdUpdateCode = New System.Windows.Forms.Button
        Me.cmdRestoreCode = New System.Windows.Forms.Button
        Me.TabMisc = New System.Windows.Forms.TabPage
        Me.cmdUpdateMisc = New System.Windows.Forms.Button
        Me.cmdRestoreMisc = New System.Windows.Forms.Button
        Me.grpAIOffset = New System.Windows.Forms.GroupBox
        Me.lblMisceCalibration = New System.Windows.Forms.Label
        Me.lblDeg3 = New System.Windows.Forms.Label
        Me.lblDeg1 = New System.Windows.Forms.Label
        Me.lblDeg2 = New System.Windows.Forms.Label
        Me.lblDeg0 = New System.Windows.Forms.Label
        Me.txtAIOffset2 = New System.Windows.Forms.TextBox
        Me.lblMisAI2 = New System.Windows.Forms.Label
        Me.txtAIOffset3 = New System.Windows.Forms.TextBox
        Me.lblMisAI3 = New System.Windows.Forms.Label
        Me.txtAIOffset0 = New System.Windows.Forms.TextBox
        Me.lblMisAI0 = New System.Windows.Forms.Label
        Me.txtAIOffset1 = New System.Windows.Forms.TextBox
        Me.lblMisAI1 = New System.Windows.Forms.Label
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.lblms = New System.Windows.Forms.Label
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.lblTimeout = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.lblSN = New System.Windows.Forms.Label
        Me.txtDataBit = New System.Windows.Forms.TextBox
        Me.lblDataBit = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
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
        Me.lblHex = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblStation = New System.Windows.Forms.Label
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
        Me.DigitalOutputGroup.SuspendLayout()
        Me.DigitalInputGroup.SuspendLayout()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBurnoutSignal.SuspendLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AnalogOutputGroup.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabSettings.SuspendLayout()
        Me.grpPODO.SuspendLayout()
        Me.grpCFS.SuspendLayout()
        Me.TabTypeCode.SuspendLayout()
        Me.grpOutputType.SuspendLayout()
        Me.grpInputType.SuspendLayout()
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
        Me.picModule.Controls.Add(Me.AnalogOutputGroup)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(759, 602)
        Me.picModule.TabIndex = 2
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 65
        '
        'Column2
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column5.HeaderText = "40113"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 65
        '
        'Column6
        '
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column6.HeaderText = "  "
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column8.HeaderText = "  "
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 26
        '
        'Column9
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column9.HeaderText = "40145"
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 65
        '
        'Column10
        '
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column10.HeaderText = "  "
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 26
        '
        'Column11
        '
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column11.HeaderText = "40161"
        Me.Column11.Name = "Column11"
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 65
        '
        'Column12
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column12.DefaultCellStyle = DataGridViewCellStyle13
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
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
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
        Me.VScrollBar1.Location = New System.Drawing.Point(738, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'DigitalOutputGroup
        '
        Me.DigitalOutputGroup.Controls.Add(Me.Label21)
        Me.DigitalOutputGroup.Controls.Add(Me.Label26)
        Me.DigitalOutputGroup.Controls.Add(Me.txtDO)
        Me.DigitalOutputGroup.Controls.Add(Me.Label28)
        Me.DigitalOutputGroup.Controls.Add(Me.cmdDO0)
        Me.DigitalOutputGroup.Controls.Add(Me.cmdDO1)
        Me.DigitalOutputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitalOutputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DigitalOutputGroup.Location = New System.Drawing.Point(12, 293)
        Me.DigitalOutputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DigitalOutputGroup.Name = "DigitalOutputGroup"
        Me.DigitalOutputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DigitalOutputGroup.Size = New System.Drawing.Size(195, 74)
        Me.DigitalOutputGroup.TabIndex = 26
        Me.DigitalOutputGroup.TabStop = False
        Me.DigitalOutputGroup.Text = " Digital Output "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label21.Location = New System.Drawing.Point(62, 57)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(37, 13)
        Me.Label21.TabIndex = 101
        Me.Label21.Text = "00017"
        Me.ToolTip1.SetToolTip(Me.Label21, "Modbus address")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label26.Location = New System.Drawing.Point(22, 57)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 100
        Me.Label26.Text = "00018"
        Me.ToolTip1.SetToolTip(Me.Label26, "Modbus address")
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
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(118, 16)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(42, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "(Hex)"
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
        Me.DigitalInputGroup.Controls.Add(Me.Label20)
        Me.DigitalInputGroup.Controls.Add(Me.Label12)
        Me.DigitalInputGroup.Controls.Add(Me.cmdDI1)
        Me.DigitalInputGroup.Controls.Add(Me.picDI0)
        Me.DigitalInputGroup.Controls.Add(Me.picDI1)
        Me.DigitalInputGroup.Controls.Add(Me.txtDI)
        Me.DigitalInputGroup.Controls.Add(Me.Label27)
        Me.DigitalInputGroup.Controls.Add(Me.Label17)
        Me.DigitalInputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DigitalInputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DigitalInputGroup.Location = New System.Drawing.Point(219, 293)
        Me.DigitalInputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.DigitalInputGroup.Name = "DigitalInputGroup"
        Me.DigitalInputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.DigitalInputGroup.Size = New System.Drawing.Size(195, 74)
        Me.DigitalInputGroup.TabIndex = 27
        Me.DigitalInputGroup.TabStop = False
        Me.DigitalInputGroup.Text = " Digital Input "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label20.Location = New System.Drawing.Point(62, 57)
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
        Me.Label12.Location = New System.Drawing.Point(67, 39)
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
        Me.cmdDI1.Location = New System.Drawing.Point(28, 39)
        Me.cmdDI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.cmdDI1.Name = "cmdDI1"
        Me.cmdDI1.Size = New System.Drawing.Size(23, 12)
        Me.cmdDI1.TabIndex = 96
        Me.cmdDI1.Text = "DI 1"
        '
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(60, 19)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 51
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(21, 19)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 50
        Me.picDI1.TabStop = False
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
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(118, 16)
        Me.Label27.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 15)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "(Hex)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label17.Location = New System.Drawing.Point(22, 57)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "00002"
        Me.ToolTip1.SetToolTip(Me.Label17, "Modbus address")
        '
        'grpBurnoutSignal
        '
        Me.grpBurnoutSignal.Controls.Add(Me.Label38)
        Me.grpBurnoutSignal.Controls.Add(Me.Label37)
        Me.grpBurnoutSignal.Controls.Add(Me.Label36)
        Me.grpBurnoutSignal.Controls.Add(Me.Label35)
        Me.grpBurnoutSignal.Controls.Add(Me.Label31)
        Me.grpBurnoutSignal.Controls.Add(Me.Label32)
        Me.grpBurnoutSignal.Controls.Add(Me.Label29)
        Me.grpBurnoutSignal.Controls.Add(Me.Label30)
        Me.grpBurnoutSignal.Controls.Add(Me.Label15)
        Me.grpBurnoutSignal.Controls.Add(Me.Label16)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut2)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut3)
        Me.grpBurnoutSignal.Controls.Add(Me.Label13)
        Me.grpBurnoutSignal.Controls.Add(Me.Label14)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut0)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut1)
        Me.grpBurnoutSignal.Controls.Add(Me.txtBurnOut)
        Me.grpBurnoutSignal.Controls.Add(Me.Label6)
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
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Label38.Location = New System.Drawing.Point(42, 40)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(9, 10)
        Me.Label38.TabIndex = 113
        Me.Label38.Text = "3"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Label37.Location = New System.Drawing.Point(81, 40)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(9, 10)
        Me.Label37.TabIndex = 112
        Me.Label37.Text = "2"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label36.Location = New System.Drawing.Point(120, 38)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(13, 13)
        Me.Label36.TabIndex = 111
        Me.Label36.Text = "1"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 6.0!)
        Me.Label35.Location = New System.Drawing.Point(159, 40)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(9, 10)
        Me.Label35.TabIndex = 110
        Me.Label35.Text = "0"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label31.Location = New System.Drawing.Point(140, 57)
        Me.Label31.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 13)
        Me.Label31.TabIndex = 109
        Me.Label31.Text = "00065"
        Me.ToolTip1.SetToolTip(Me.Label31, "Modbus address")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label32.Location = New System.Drawing.Point(101, 57)
        Me.Label32.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(37, 13)
        Me.Label32.TabIndex = 108
        Me.Label32.Text = "00066"
        Me.ToolTip1.SetToolTip(Me.Label32, "Modbus address")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label29.Location = New System.Drawing.Point(62, 57)
        Me.Label29.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(37, 13)
        Me.Label29.TabIndex = 107
        Me.Label29.Text = "00067"
        Me.ToolTip1.SetToolTip(Me.Label29, "Modbus address")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label30.Location = New System.Drawing.Point(22, 57)
        Me.Label30.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 106
        Me.Label30.Text = "00068"
        Me.ToolTip1.SetToolTip(Me.Label30, "Modbus address")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.Label15.Location = New System.Drawing.Point(67, 39)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "AI"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.Label16.Location = New System.Drawing.Point(28, 39)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(17, 12)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "AI"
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
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.Label13.Location = New System.Drawing.Point(145, 39)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 101
        Me.Label13.Text = "AI"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.Label14.Location = New System.Drawing.Point(106, 39)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 100
        Me.Label14.Text = "AI"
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(195, 16)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 15)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "(Hex)"
        '
        'AnalogOutputGroup
        '
        Me.AnalogOutputGroup.Controls.Add(Me.Label22)
        Me.AnalogOutputGroup.Controls.Add(Me.Label23)
        Me.AnalogOutputGroup.Controls.Add(Me.txtAQ1)
        Me.AnalogOutputGroup.Controls.Add(Me.txtAQ0)
        Me.AnalogOutputGroup.Controls.Add(Me.Label33)
        Me.AnalogOutputGroup.Controls.Add(Me.Label34)
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogQueryButtonOne)
        Me.AnalogOutputGroup.Controls.Add(Me.AnalogQueryButtonZero)
        Me.AnalogOutputGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogOutputGroup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.AnalogOutputGroup.Location = New System.Drawing.Point(12, 371)
        Me.AnalogOutputGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputGroup.Name = "AnalogOutputGroup"
        Me.AnalogOutputGroup.Padding = New System.Windows.Forms.Padding(2)
        Me.AnalogOutputGroup.Size = New System.Drawing.Size(321, 64)
        Me.AnalogOutputGroup.TabIndex = 62
        Me.AnalogOutputGroup.TabStop = False
        Me.AnalogOutputGroup.Text = " Analog Output "
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(31, 25)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(29, 14)
        Me.Label22.TabIndex = 196
        Me.Label22.Text = "AQ0"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(172, 25)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(29, 14)
        Me.Label23.TabIndex = 195
        Me.Label23.Text = "AQ1"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1
        '
        Me.txtAQ1.Location = New System.Drawing.Point(203, 22)
        Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1.Name = "txtAQ1"
        Me.txtAQ1.ReadOnly = True
        Me.txtAQ1.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ1.TabIndex = 1
        '
        'txtAQ0
        '
        Me.txtAQ0.Location = New System.Drawing.Point(62, 22)
        Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0.Name = "txtAQ0"
        Me.txtAQ0.ReadOnly = True
        Me.txtAQ0.Size = New System.Drawing.Size(52, 21)
        Me.txtAQ0.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label33.Location = New System.Drawing.Point(211, 45)
        Me.Label33.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(37, 13)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "40018"
        Me.ToolTip1.SetToolTip(Me.Label33, "Modbus address")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.Label34.Location = New System.Drawing.Point(70, 45)
        Me.Label34.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 13)
        Me.Label34.TabIndex = 100
        Me.Label34.Text = "40017"
        Me.ToolTip1.SetToolTip(Me.Label34, "Modbus address")
        '
        'AnalogQueryButtonOne
        '
        Me.AnalogQueryButtonOne.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogQueryButtonOne.Location = New System.Drawing.Point(256, 22)
        Me.AnalogQueryButtonOne.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogQueryButtonOne.Name = "AnalogQueryButtonOne"
        Me.AnalogQueryButtonOne.Size = New System.Drawing.Size(21, 21)
        Me.AnalogQueryButtonOne.TabIndex = 97
        Me.AnalogQueryButtonOne.Text = ".."
        Me.AnalogQueryButtonOne.UseVisualStyleBackColor = True
        '
        'AnalogQueryButtonZero
        '
        Me.AnalogQueryButtonZero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogQueryButtonZero.Location = New System.Drawing.Point(115, 22)
        Me.AnalogQueryButtonZero.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogQueryButtonZero.Name = "AnalogQueryButtonZero"
        Me.AnalogQueryButtonZero.Size = New System.Drawing.Size(21, 21)
        Me.AnalogQueryButtonZero.TabIndex = 96
        Me.AnalogQueryButtonZero.Text = ".."
        Me.AnalogQueryButtonZero.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabSettings)
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabMisc)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(281, 8)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(420, 282)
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
        Me.TabSettings.Controls.Add(Me.grpCFS)
        Me.TabSettings.Location = New System.Drawing.Point(4, 23)
        Me.TabSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.TabSettings.Size = New System.Drawing.Size(412, 255)
        Me.TabSettings.TabIndex = 0
        Me.TabSettings.Text = "System Settings"
        '
        'cmdUpdatePODO
        '
        Me.cmdUpdatePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdRestorePODO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(228, 213)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 166
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(128, 213)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 165
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'grpPODO
        '
        Me.grpPODO.Controls.Add(Me.Label4)
        Me.grpPODO.Controls.Add(Me.Label5)
        Me.grpPODO.Controls.Add(Me.txtAQ1POAO)
        Me.grpPODO.Controls.Add(Me.txtAQ0POAO)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO0)
        Me.grpPODO.Controls.Add(Me.cmdPowerOnDO1)
        Me.grpPODO.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPODO.Location = New System.Drawing.Point(244, 18)
        Me.grpPODO.Name = "grpPODO"
        Me.grpPODO.Size = New System.Drawing.Size(144, 176)
        Me.grpPODO.TabIndex = 158
        Me.grpPODO.TabStop = False
        Me.grpPODO.Text = " Power On Digital Output "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(30, 93)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 14)
        Me.Label4.TabIndex = 196
        Me.Label4.Text = "AQ0"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(30, 117)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 14)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "AQ1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(61, 114)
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
        Me.txtAQ0POAO.Location = New System.Drawing.Point(61, 90)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 159
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 4000")
        '
        'cmdPowerOnDO0
        '
        Me.cmdPowerOnDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPowerOnDO0.Image = CType(resources.GetObject("cmdPowerOnDO0.Image"), System.Drawing.Image)
        Me.cmdPowerOnDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPowerOnDO0.Location = New System.Drawing.Point(67, 38)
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
        Me.cmdPowerOnDO1.Location = New System.Drawing.Point(28, 38)
        Me.cmdPowerOnDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdPowerOnDO1.Name = "cmdPowerOnDO1"
        Me.cmdPowerOnDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdPowerOnDO1.TabIndex = 157
        Me.cmdPowerOnDO1.Text = "DO 1"
        Me.cmdPowerOnDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPowerOnDO1.UseVisualStyleBackColor = True
        '
        'grpCFS
        '
        Me.grpCFS.Controls.Add(Me.Label2)
        Me.grpCFS.Controls.Add(Me.Label3)
        Me.grpCFS.Controls.Add(Me.txtAQ1CFS)
        Me.grpCFS.Controls.Add(Me.txtAQ0CFS)
        Me.grpCFS.Controls.Add(Me.Label19)
        Me.grpCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.grpCFS.Controls.Add(Me.Label18)
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.grpCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.grpCFS.Location = New System.Drawing.Point(17, 16)
        Me.grpCFS.Name = "grpCFS"
        Me.grpCFS.Size = New System.Drawing.Size(207, 180)
        Me.grpCFS.TabIndex = 157
        Me.grpCFS.TabStop = False
        Me.grpCFS.Text = " Comm. Fail Safe "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(58, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 14)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "AQ0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(58, 99)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 14)
        Me.Label3.TabIndex = 193
        Me.Label3.Text = "AQ1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(89, 96)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 160
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 4000")
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(89, 72)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 159
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 4000")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(114, 147)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 15)
        Me.Label19.TabIndex = 166
        Me.Label19.Text = "msec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(58, 144)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 162
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 65535")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(58, 127)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(109, 15)
        Me.Label18.TabIndex = 165
        Me.Label18.Text = "Timeout Setting :"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdCommFailSafe0
        '
        Me.cmdCommFailSafe0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCommFailSafe0.Image = CType(resources.GetObject("cmdCommFailSafe0.Image"), System.Drawing.Image)
        Me.cmdCommFailSafe0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdCommFailSafe0.Location = New System.Drawing.Point(97, 25)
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
        Me.cmdCommFailSafe1.Location = New System.Drawing.Point(58, 25)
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
        Me.TabTypeCode.Size = New System.Drawing.Size(412, 255)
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
        Me.grpOutputType.Controls.Add(Me.Label49)
        Me.grpOutputType.Controls.Add(Me.Label50)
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
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label49.Location = New System.Drawing.Point(29, 68)
        Me.Label49.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(29, 14)
        Me.Label49.TabIndex = 175
        Me.Label49.Text = "AQ1"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label50.Location = New System.Drawing.Point(29, 35)
        Me.Label50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(29, 14)
        Me.Label50.TabIndex = 174
        Me.Label50.Text = "AQ0"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grpInputType.Controls.Add(Me.cboCode3)
        Me.grpInputType.Controls.Add(Me.cboCode2)
        Me.grpInputType.Controls.Add(Me.cboCode1)
        Me.grpInputType.Controls.Add(Me.cboCode0)
        Me.grpInputType.Controls.Add(Me.Label10)
        Me.grpInputType.Controls.Add(Me.Label9)
        Me.grpInputType.Controls.Add(Me.Label8)
        Me.grpInputType.Controls.Add(Me.Label7)
        Me.grpInputType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInputType.Location = New System.Drawing.Point(14, 16)
        Me.grpInputType.Name = "grpInputType"
        Me.grpInputType.Size = New System.Drawing.Size(211, 180)
        Me.grpInputType.TabIndex = 160
        Me.grpInputType.TabStop = False
        Me.grpInputType.Text = " Input Type Code "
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Label10.Location = New System.Drawing.Point(30, 135)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 14)
        Me.Label10.TabIndex = 167
        Me.Label10.Text = "AI3"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Label9.Location = New System.Drawing.Point(30, 101)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 14)
        Me.Label9.TabIndex = 166
        Me.Label9.Text = "AI2"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Label8.Location = New System.Drawing.Point(30, 68)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 14)
        Me.Label8.TabIndex = 165
        Me.Label8.Text = "AI1"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.Label7.Location = New System.Drawing.Point(30, 35)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(28, 14)
        Me.Label7.TabIndex = 164
        Me.Label7.Text = "AI0"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCode.Location = New System.Drawing.Point(228, 213)
        Me.cmdUpdateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCode.Name = "cmdUpdateCode"
        Me.cmdUpdateCode.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCode.TabIndex = 5
        Me.cmdUpdateCode.Text = "Update"
        Me.cmdUpdateCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreCode
        '
        Me.cmdRestoreCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCode.Location = New System.Drawing.Point(128, 213)
        Me.cmdRestoreCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCode.Name = "cmdRestoreCode"
        Me.cmdRestoreCode.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCode.TabIndex = 4
        Me.cmdRestoreCode.Text = "Restore"
        Me.cmdRestoreCode.UseVisualStyleBackColor = True
        '
        'TabMisc
        '
        Me.TabMisc.BackColor = System.Drawing.SystemColors.Control
        Me.TabMisc.Controls.Add(Me.cmdUpdateMisc)
        Me.TabMisc.Controls.Add(Me.cmdRestoreMisc)
        Me.TabMisc.Controls.Add(Me.grpAIOffset)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(412, 255)
        Me.TabMisc.TabIndex = 5
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(222, 185)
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
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(131, 185)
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
        Me.grpAIOffset.Location = New System.Drawing.Point(72, 45)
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
        Me.lblDeg1.Size = New System.Drawing.Size(23, 14)
        Me.lblDeg1.TabIndex = 203
        Me.lblDeg1.Text = "mA"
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
        Me.lblDeg0.Size = New System.Drawing.Size(23, 14)
        Me.lblDeg0.TabIndex = 199
        Me.lblDeg0.Text = "mA"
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
        Me.grpARModules.Size = New System.Drawing.Size(263, 281)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1012 Modbus "
        '
        'lblms
        '
        Me.lblms.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblms.Location = New System.Drawing.Point(190, 195)
        Me.lblms.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblms.Name = "lblms"
        Me.lblms.Size = New System.Drawing.Size(26, 15)
        Me.lblms.TabIndex = 72
        Me.lblms.Text = "ms"
        Me.lblms.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(99, 192)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 5
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(89, 21)
        Me.txtTimeout.TabIndex = 70
        Me.txtTimeout.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 65535")
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(27, 194)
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
        Me.lblSerialNumber.Location = New System.Drawing.Point(45, 251)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(207, 17)
        Me.lblSerialNumber.TabIndex = 68
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(11, 251)
        Me.lblSN.Name = "SerialNumberValueLabel"
        Me.lblSN.Size = New System.Drawing.Size(33, 15)
        Me.lblSN.TabIndex = 69
        Me.lblSN.Text = "S/N :"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(99, 107)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(27, 110)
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
        Me.cmdUp.Location = New System.Drawing.Point(213, 20)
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
        Me.cmdDown.Location = New System.Drawing.Point(213, 32)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(171, 21)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(153, 217)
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
        Me.lblFirmware.Location = New System.Drawing.Point(27, 224)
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
        Me.txtVer.Location = New System.Drawing.Point(99, 221)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(99, 163)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(27, 166)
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
        Me.cboStopBits.Location = New System.Drawing.Point(99, 134)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(27, 137)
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
        Me.cboParity.Location = New System.Drawing.Point(99, 77)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(27, 81)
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
        Me.cboBaudRate.Location = New System.Drawing.Point(99, 48)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(143, 24)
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
        Me.lblHex.Location = New System.Drawing.Point(78, 24)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(106, 21)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(27, 52)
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
        Me.lblStation.Location = New System.Drawing.Point(27, 24)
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
        'ModuleSettingsForm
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
        Me.Name = "ModuleSettingsForm"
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
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBurnoutSignal.ResumeLayout(False)
        Me.grpBurnoutSignal.PerformLayout()
        CType(Me.picBurnOut2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBurnOut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AnalogOutputGroup.ResumeLayout(False)
        Me.AnalogOutputGroup.PerformLayout()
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
        Me.TabMisc.ResumeLayout(False)
        Me.grpAIOffset.ResumeLayout(False)
        Me.grpAIOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
