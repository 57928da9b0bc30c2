Partial Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm3))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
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
        Me.cmdQuickManual = New System.Windows.Forms.Button
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.DiGroupCaptionLabel = New System.Windows.Forms.Label
        Me.lblDI2 = New System.Windows.Forms.Label
        Me.lblDI3 = New System.Windows.Forms.Label
        Me.picDI2 = New System.Windows.Forms.PictureBox
        Me.picDI3 = New System.Windows.Forms.PictureBox
        Me.DiStatusLabel = New System.Windows.Forms.Label
        Me.DiDescriptionLabel = New System.Windows.Forms.Label
        Me.lblDI0 = New System.Windows.Forms.Label
        Me.lblDI1 = New System.Windows.Forms.Label
        Me.picDI0 = New System.Windows.Forms.PictureBox
        Me.picDI1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.DiHexCaptionLabel = New System.Windows.Forms.Label
        Me.grpBurnoutSignal = New System.Windows.Forms.GroupBox
        Me.lblAI6 = New System.Windows.Forms.Label
        Me.lblAI7 = New System.Windows.Forms.Label
        Me.lblAI4 = New System.Windows.Forms.Label
        Me.lblAI5 = New System.Windows.Forms.Label
        Me.lblAI2 = New System.Windows.Forms.Label
        Me.lblAI3 = New System.Windows.Forms.Label
        Me.lblAI0 = New System.Windows.Forms.Label
        Me.lblAI1 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel5 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel6 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel7 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel8 = New System.Windows.Forms.Label
        Me.picBurnOut6 = New System.Windows.Forms.PictureBox
        Me.picBurnOut7 = New System.Windows.Forms.PictureBox
        Me.picBurnOut4 = New System.Windows.Forms.PictureBox
        Me.picBurnOut5 = New System.Windows.Forms.PictureBox
        Me.BurnoutStatusLabel1 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel2 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel3 = New System.Windows.Forms.Label
        Me.BurnoutStatusLabel4 = New System.Windows.Forms.Label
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
        Me.lblMisAI1 = New System.Windows.Forms.Label
        Me.lblCJCOffset = New System.Windows.Forms.Label
        Me.txtCJCOffset = New System.Windows.Forms.TextBox
        Me.lblCJC = New System.Windows.Forms.Label
        Me.txtCJC = New System.Windows.Forms.TextBox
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabAnalog.SuspendLayout()
        Me.TabAnalog1.SuspendLayout()
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog2.SuspendLayout()
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAnalog3.SuspendLayout()
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDI.SuspendLayout()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabMisc.SuspendLayout()
        Me.grpAIOffset.SuspendLayout()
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
        Me.picModule.Controls.Add(Me.SSTabAnalog)
        Me.picModule.Controls.Add(Me.cmdQuickManual)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.grpBurnoutSignal)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(762, 605)
        Me.picModule.TabIndex = 4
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
        Me.SSTabAnalog.TabIndex = 68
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
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.HeaderText = "40001"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 65
        '
        'Column2
        '
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle19
        Me.Column2.HeaderText = "  "
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Visible = False
        Me.Column2.Width = 5
        '
        'Column3
        '
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle20
        Me.Column3.HeaderText = "40097"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 65
        '
        'Column4
        '
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle21
        Me.Column4.HeaderText = "  "
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 26
        '
        'Column5
        '
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle22
        Me.Column5.HeaderText = "40113"
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 65
        '
        'Column6
        '
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle23
        Me.Column6.HeaderText = "  "
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 26
        '
        'Column7
        '
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle24
        Me.Column7.HeaderText = "40129"
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle25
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
        Me.GridAI2.Size = New System.Drawing.Size(452, 184)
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
        Me.Column16.Visible = False
        Me.Column16.Width = 5
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn17.HeaderText = "40673"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn18.HeaderText = "  "
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Visible = False
        Me.DataGridViewTextBoxColumn18.Width = 5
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
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.DataGridViewTextBoxColumn22.Width = 5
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
        Me.DataGridViewTextBoxColumn24.Visible = False
        Me.DataGridViewTextBoxColumn24.Width = 5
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAI3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GridAI3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAI3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67, Me.DataGridViewTextBoxColumn68, Me.DataGridViewTextBoxColumn69, Me.DataGridViewTextBoxColumn70, Me.DataGridViewTextBoxColumn71, Me.DataGridViewTextBoxColumn72})
        Me.GridAI3.Location = New System.Drawing.Point(10, 8)
        Me.GridAI3.Name = "GridAI3"
        Me.GridAI3.RowHeadersWidth = 60
        Me.GridAI3.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridAI3.RowTemplate.Height = 20
        Me.GridAI3.RowTemplate.ReadOnly = True
        Me.GridAI3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAI3.Size = New System.Drawing.Size(452, 184)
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
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 5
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
        Me.DataGridViewTextBoxColumn66.Visible = False
        Me.DataGridViewTextBoxColumn66.Width = 5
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
        Me.DataGridViewTextBoxColumn70.Visible = False
        Me.DataGridViewTextBoxColumn70.Width = 5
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
        Me.DataGridViewTextBoxColumn72.Visible = False
        Me.DataGridViewTextBoxColumn72.Width = 5
        '
        'cmdQuickManual
        '
        Me.cmdQuickManual.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdQuickManual.Image = CType(resources.GetObject("cmdQuickManual.Image"), System.Drawing.Image)
        Me.cmdQuickManual.Location = New System.Drawing.Point(592, 29)
        Me.cmdQuickManual.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdQuickManual.Name = "cmdQuickManual"
        Me.cmdQuickManual.Size = New System.Drawing.Size(32, 32)
        Me.cmdQuickManual.TabIndex = 67
        Me.cmdQuickManual.UseVisualStyleBackColor = True
        Me.cmdQuickManual.Visible = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(742, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.DiGroupCaptionLabel)
        Me.grpDI.Controls.Add(Me.lblDI2)
        Me.grpDI.Controls.Add(Me.lblDI3)
        Me.grpDI.Controls.Add(Me.picDI2)
        Me.grpDI.Controls.Add(Me.picDI3)
        Me.grpDI.Controls.Add(Me.DiStatusLabel)
        Me.grpDI.Controls.Add(Me.DiDescriptionLabel)
        Me.grpDI.Controls.Add(Me.lblDI0)
        Me.grpDI.Controls.Add(Me.lblDI1)
        Me.grpDI.Controls.Add(Me.picDI0)
        Me.grpDI.Controls.Add(Me.picDI1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.lblHexDI)
        Me.grpDI.Controls.Add(Me.DiHexCaptionLabel)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 292)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(263, 74)
        Me.grpDI.TabIndex = 27
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'DiGroupCaptionLabel
        '
        Me.DiGroupCaptionLabel.AutoSize = True
        Me.DiGroupCaptionLabel.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DiGroupCaptionLabel.Location = New System.Drawing.Point(62, 57)
        Me.DiGroupCaptionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiGroupCaptionLabel.Name = "DiGroupCaptionLabel"
        Me.DiGroupCaptionLabel.Size = New System.Drawing.Size(37, 13)
        Me.DiGroupCaptionLabel.TabIndex = 105
        Me.DiGroupCaptionLabel.Text = "00003"
        Me.ToolTip1.SetToolTip(Me.DiGroupCaptionLabel, "Modbus address")
        '
        'lblDI2
        '
        Me.lblDI2.AutoSize = True
        Me.lblDI2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI2.Location = New System.Drawing.Point(67, 39)
        Me.lblDI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI2.Name = "lblDI2"
        Me.lblDI2.Size = New System.Drawing.Size(23, 12)
        Me.lblDI2.TabIndex = 103
        Me.lblDI2.Text = "DI 2"
        '
        'lblDI3
        '
        Me.lblDI3.AutoSize = True
        Me.lblDI3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI3.Location = New System.Drawing.Point(28, 39)
        Me.lblDI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI3.Name = "lblDI3"
        Me.lblDI3.Size = New System.Drawing.Size(23, 12)
        Me.lblDI3.TabIndex = 102
        Me.lblDI3.Text = "DI 3"
        '
        'picDI2
        '
        Me.picDI2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.picDI2.Location = New System.Drawing.Point(60, 19)
        Me.picDI2.Name = "picDI2"
        Me.picDI2.Size = New System.Drawing.Size(38, 35)
        Me.picDI2.TabIndex = 101
        Me.picDI2.TabStop = False
        '
        'picDI3
        '
        Me.picDI3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.picDI3.Location = New System.Drawing.Point(21, 19)
        Me.picDI3.Name = "picDI3"
        Me.picDI3.Size = New System.Drawing.Size(38, 35)
        Me.picDI3.TabIndex = 100
        Me.picDI3.TabStop = False
        '
        'DiStatusLabel
        '
        Me.DiStatusLabel.AutoSize = True
        Me.DiStatusLabel.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DiStatusLabel.Location = New System.Drawing.Point(22, 57)
        Me.DiStatusLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiStatusLabel.Name = "DiStatusLabel"
        Me.DiStatusLabel.Size = New System.Drawing.Size(37, 13)
        Me.DiStatusLabel.TabIndex = 104
        Me.DiStatusLabel.Text = "00004"
        Me.ToolTip1.SetToolTip(Me.DiStatusLabel, "Modbus address")
        '
        'DiDescriptionLabel
        '
        Me.DiDescriptionLabel.AutoSize = True
        Me.DiDescriptionLabel.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DiDescriptionLabel.Location = New System.Drawing.Point(140, 57)
        Me.DiDescriptionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiDescriptionLabel.Name = "DiDescriptionLabel"
        Me.DiDescriptionLabel.Size = New System.Drawing.Size(37, 13)
        Me.DiDescriptionLabel.TabIndex = 99
        Me.DiDescriptionLabel.Text = "00001"
        Me.ToolTip1.SetToolTip(Me.DiDescriptionLabel, "Modbus address")
        '
        'lblDI0
        '
        Me.lblDI0.AutoSize = True
        Me.lblDI0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI0.Location = New System.Drawing.Point(145, 39)
        Me.lblDI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI0.Name = "lblDI0"
        Me.lblDI0.Size = New System.Drawing.Size(23, 12)
        Me.lblDI0.TabIndex = 97
        Me.lblDI0.Text = "DI 0"
        '
        'lblDI1
        '
        Me.lblDI1.AutoSize = True
        Me.lblDI1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI1.Location = New System.Drawing.Point(106, 39)
        Me.lblDI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI1.Name = "lblDI1"
        Me.lblDI1.Size = New System.Drawing.Size(23, 12)
        Me.lblDI1.TabIndex = 96
        Me.lblDI1.Text = "DI 1"
        '
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(138, 19)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 51
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(99, 19)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 50
        Me.picDI1.TabStop = False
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
        'DiHexCaptionLabel
        '
        Me.DiHexCaptionLabel.AutoSize = True
        Me.DiHexCaptionLabel.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.DiHexCaptionLabel.Location = New System.Drawing.Point(100, 57)
        Me.DiHexCaptionLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.DiHexCaptionLabel.Name = "DiHexCaptionLabel"
        Me.DiHexCaptionLabel.Size = New System.Drawing.Size(37, 13)
        Me.DiHexCaptionLabel.TabIndex = 98
        Me.DiHexCaptionLabel.Text = "00002"
        Me.ToolTip1.SetToolTip(Me.DiHexCaptionLabel, "Modbus address")
        '
        'grpBurnoutSignal
        '
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI6)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI7)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI4)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI5)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI2)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI3)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI0)
        Me.grpBurnoutSignal.Controls.Add(Me.lblAI1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel5)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel6)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel7)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel8)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut6)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut7)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut5)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel1)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel2)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel3)
        Me.grpBurnoutSignal.Controls.Add(Me.BurnoutStatusLabel4)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut2)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut3)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut0)
        Me.grpBurnoutSignal.Controls.Add(Me.picBurnOut1)
        Me.grpBurnoutSignal.Controls.Add(Me.txtBurnOut)
        Me.grpBurnoutSignal.Controls.Add(Me.lblHexBurnout)
        Me.grpBurnoutSignal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBurnoutSignal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBurnoutSignal.Location = New System.Drawing.Point(281, 292)
        Me.grpBurnoutSignal.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Name = "grpBurnoutSignal"
        Me.grpBurnoutSignal.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBurnoutSignal.Size = New System.Drawing.Size(420, 74)
        Me.grpBurnoutSignal.TabIndex = 64
        Me.grpBurnoutSignal.TabStop = False
        Me.grpBurnoutSignal.Text = " Burn-out Signal "
        '
        'lblAI6
        '
        Me.lblAI6.AutoSize = True
        Me.lblAI6.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI6.Location = New System.Drawing.Point(68, 40)
        Me.lblAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI6.Name = "lblAI6"
        Me.lblAI6.Size = New System.Drawing.Size(23, 12)
        Me.lblAI6.TabIndex = 157
        Me.lblAI6.Text = "AI6"
        Me.lblAI6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI7
        '
        Me.lblAI7.AutoSize = True
        Me.lblAI7.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI7.Location = New System.Drawing.Point(29, 40)
        Me.lblAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI7.Name = "lblAI7"
        Me.lblAI7.Size = New System.Drawing.Size(23, 12)
        Me.lblAI7.TabIndex = 156
        Me.lblAI7.Text = "AI7"
        Me.lblAI7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI4
        '
        Me.lblAI4.AutoSize = True
        Me.lblAI4.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI4.Location = New System.Drawing.Point(146, 40)
        Me.lblAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI4.Name = "lblAI4"
        Me.lblAI4.Size = New System.Drawing.Size(23, 12)
        Me.lblAI4.TabIndex = 155
        Me.lblAI4.Text = "AI4"
        Me.lblAI4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI5
        '
        Me.lblAI5.AutoSize = True
        Me.lblAI5.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI5.Location = New System.Drawing.Point(107, 40)
        Me.lblAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI5.Name = "lblAI5"
        Me.lblAI5.Size = New System.Drawing.Size(23, 12)
        Me.lblAI5.TabIndex = 154
        Me.lblAI5.Text = "AI5"
        Me.lblAI5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI2
        '
        Me.lblAI2.AutoSize = True
        Me.lblAI2.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI2.Location = New System.Drawing.Point(224, 40)
        Me.lblAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI2.Name = "lblAI2"
        Me.lblAI2.Size = New System.Drawing.Size(23, 12)
        Me.lblAI2.TabIndex = 153
        Me.lblAI2.Text = "AI2"
        Me.lblAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI3
        '
        Me.lblAI3.AutoSize = True
        Me.lblAI3.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI3.Location = New System.Drawing.Point(185, 40)
        Me.lblAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI3.Name = "lblAI3"
        Me.lblAI3.Size = New System.Drawing.Size(23, 12)
        Me.lblAI3.TabIndex = 152
        Me.lblAI3.Text = "AI3"
        Me.lblAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI0
        '
        Me.lblAI0.AutoSize = True
        Me.lblAI0.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI0.Location = New System.Drawing.Point(302, 40)
        Me.lblAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI0.Name = "lblAI0"
        Me.lblAI0.Size = New System.Drawing.Size(23, 12)
        Me.lblAI0.TabIndex = 151
        Me.lblAI0.Text = "AI0"
        Me.lblAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAI1
        '
        Me.lblAI1.AutoSize = True
        Me.lblAI1.Font = New System.Drawing.Font("Courier New", 7.5!)
        Me.lblAI1.Location = New System.Drawing.Point(263, 40)
        Me.lblAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAI1.Name = "lblAI1"
        Me.lblAI1.Size = New System.Drawing.Size(23, 12)
        Me.lblAI1.TabIndex = 150
        Me.lblAI1.Text = "AI1"
        Me.lblAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BurnoutStatusLabel5
        '
        Me.BurnoutStatusLabel5.AutoSize = True
        Me.BurnoutStatusLabel5.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel5.Location = New System.Drawing.Point(140, 57)
        Me.BurnoutStatusLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel5.Name = "BurnoutStatusLabel5"
        Me.BurnoutStatusLabel5.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel5.TabIndex = 125
        Me.BurnoutStatusLabel5.Text = "00069"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel5, "Modbus address")
        '
        'BurnoutStatusLabel6
        '
        Me.BurnoutStatusLabel6.AutoSize = True
        Me.BurnoutStatusLabel6.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel6.Location = New System.Drawing.Point(101, 57)
        Me.BurnoutStatusLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel6.Name = "BurnoutStatusLabel6"
        Me.BurnoutStatusLabel6.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel6.TabIndex = 124
        Me.BurnoutStatusLabel6.Text = "00070"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel6, "Modbus address")
        '
        'BurnoutStatusLabel7
        '
        Me.BurnoutStatusLabel7.AutoSize = True
        Me.BurnoutStatusLabel7.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel7.Location = New System.Drawing.Point(62, 57)
        Me.BurnoutStatusLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel7.Name = "BurnoutStatusLabel7"
        Me.BurnoutStatusLabel7.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel7.TabIndex = 123
        Me.BurnoutStatusLabel7.Text = "00071"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel7, "Modbus address")
        '
        'BurnoutStatusLabel8
        '
        Me.BurnoutStatusLabel8.AutoSize = True
        Me.BurnoutStatusLabel8.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel8.Location = New System.Drawing.Point(22, 57)
        Me.BurnoutStatusLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel8.Name = "BurnoutStatusLabel8"
        Me.BurnoutStatusLabel8.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel8.TabIndex = 122
        Me.BurnoutStatusLabel8.Text = "00072"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel8, "Modbus address")
        '
        'picBurnOut6
        '
        Me.picBurnOut6.Image = CType(resources.GetObject("picBurnOut6.Image"), System.Drawing.Image)
        Me.picBurnOut6.Location = New System.Drawing.Point(60, 19)
        Me.picBurnOut6.Name = "picBurnOut6"
        Me.picBurnOut6.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut6.TabIndex = 119
        Me.picBurnOut6.TabStop = False
        '
        'picBurnOut7
        '
        Me.picBurnOut7.Image = CType(resources.GetObject("picBurnOut7.Image"), System.Drawing.Image)
        Me.picBurnOut7.Location = New System.Drawing.Point(21, 19)
        Me.picBurnOut7.Name = "picBurnOut7"
        Me.picBurnOut7.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut7.TabIndex = 118
        Me.picBurnOut7.TabStop = False
        '
        'picBurnOut4
        '
        Me.picBurnOut4.Image = CType(resources.GetObject("picBurnOut4.Image"), System.Drawing.Image)
        Me.picBurnOut4.Location = New System.Drawing.Point(138, 19)
        Me.picBurnOut4.Name = "picBurnOut4"
        Me.picBurnOut4.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut4.TabIndex = 115
        Me.picBurnOut4.TabStop = False
        '
        'picBurnOut5
        '
        Me.picBurnOut5.Image = CType(resources.GetObject("picBurnOut5.Image"), System.Drawing.Image)
        Me.picBurnOut5.Location = New System.Drawing.Point(99, 19)
        Me.picBurnOut5.Name = "picBurnOut5"
        Me.picBurnOut5.Size = New System.Drawing.Size(38, 35)
        Me.picBurnOut5.TabIndex = 114
        Me.picBurnOut5.TabStop = False
        '
        'BurnoutStatusLabel1
        '
        Me.BurnoutStatusLabel1.AutoSize = True
        Me.BurnoutStatusLabel1.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel1.Location = New System.Drawing.Point(296, 57)
        Me.BurnoutStatusLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel1.Name = "BurnoutStatusLabel1"
        Me.BurnoutStatusLabel1.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel1.TabIndex = 109
        Me.BurnoutStatusLabel1.Text = "00065"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel1, "Modbus address")
        '
        'BurnoutStatusLabel2
        '
        Me.BurnoutStatusLabel2.AutoSize = True
        Me.BurnoutStatusLabel2.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel2.Location = New System.Drawing.Point(257, 57)
        Me.BurnoutStatusLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel2.Name = "BurnoutStatusLabel2"
        Me.BurnoutStatusLabel2.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel2.TabIndex = 108
        Me.BurnoutStatusLabel2.Text = "00066"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel2, "Modbus address")
        '
        'BurnoutStatusLabel3
        '
        Me.BurnoutStatusLabel3.AutoSize = True
        Me.BurnoutStatusLabel3.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel3.Location = New System.Drawing.Point(218, 57)
        Me.BurnoutStatusLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel3.Name = "BurnoutStatusLabel3"
        Me.BurnoutStatusLabel3.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel3.TabIndex = 107
        Me.BurnoutStatusLabel3.Text = "00067"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel3, "Modbus address")
        '
        'BurnoutStatusLabel4
        '
        Me.BurnoutStatusLabel4.AutoSize = True
        Me.BurnoutStatusLabel4.Font = New System.Drawing.Font("Arial", 7.5!)
        Me.BurnoutStatusLabel4.Location = New System.Drawing.Point(178, 57)
        Me.BurnoutStatusLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.BurnoutStatusLabel4.Name = "BurnoutStatusLabel4"
        Me.BurnoutStatusLabel4.Size = New System.Drawing.Size(37, 13)
        Me.BurnoutStatusLabel4.TabIndex = 106
        Me.BurnoutStatusLabel4.Text = "00068"
        Me.ToolTip1.SetToolTip(Me.BurnoutStatusLabel4, "Modbus address")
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
        Me.txtBurnOut.Location = New System.Drawing.Point(353, 34)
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
        Me.lblHexBurnout.Location = New System.Drawing.Point(350, 16)
        Me.lblHexBurnout.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexBurnout.Name = "lblHexBurnout"
        Me.lblHexBurnout.Size = New System.Drawing.Size(42, 15)
        Me.lblHexBurnout.TabIndex = 48
        Me.lblHexBurnout.Text = "(Hex)"
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabTypeCode)
        Me.SSTabModule.Controls.Add(Me.TabMisc)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(274, 8)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(311, 282)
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
        Me.TabTypeCode.Size = New System.Drawing.Size(303, 255)
        Me.TabTypeCode.TabIndex = 4
        Me.TabTypeCode.Text = "Analog Input Type Code"
        '
        'lblTCAI7
        '
        Me.lblTCAI7.AutoSize = True
        Me.lblTCAI7.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI7.Location = New System.Drawing.Point(40, 189)
        Me.lblTCAI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI7.Name = "lblTCAI7"
        Me.lblTCAI7.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI7.TabIndex = 239
        Me.lblTCAI7.Text = "AI7"
        Me.lblTCAI7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI6
        '
        Me.lblTCAI6.AutoSize = True
        Me.lblTCAI6.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI6.Location = New System.Drawing.Point(40, 165)
        Me.lblTCAI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI6.Name = "lblTCAI6"
        Me.lblTCAI6.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI6.TabIndex = 238
        Me.lblTCAI6.Text = "AI6"
        Me.lblTCAI6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI5
        '
        Me.lblTCAI5.AutoSize = True
        Me.lblTCAI5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI5.Location = New System.Drawing.Point(40, 141)
        Me.lblTCAI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI5.Name = "lblTCAI5"
        Me.lblTCAI5.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI5.TabIndex = 237
        Me.lblTCAI5.Text = "AI5"
        Me.lblTCAI5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI4
        '
        Me.lblTCAI4.AutoSize = True
        Me.lblTCAI4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI4.Location = New System.Drawing.Point(40, 117)
        Me.lblTCAI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI4.Name = "lblTCAI4"
        Me.lblTCAI4.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI4.TabIndex = 236
        Me.lblTCAI4.Text = "AI4"
        Me.lblTCAI4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI3
        '
        Me.lblTCAI3.AutoSize = True
        Me.lblTCAI3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI3.Location = New System.Drawing.Point(40, 93)
        Me.lblTCAI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI3.Name = "lblTCAI3"
        Me.lblTCAI3.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI3.TabIndex = 235
        Me.lblTCAI3.Text = "AI3"
        Me.lblTCAI3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI2
        '
        Me.lblTCAI2.AutoSize = True
        Me.lblTCAI2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI2.Location = New System.Drawing.Point(40, 69)
        Me.lblTCAI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI2.Name = "lblTCAI2"
        Me.lblTCAI2.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI2.TabIndex = 234
        Me.lblTCAI2.Text = "AI2"
        Me.lblTCAI2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI1
        '
        Me.lblTCAI1.AutoSize = True
        Me.lblTCAI1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI1.Location = New System.Drawing.Point(40, 45)
        Me.lblTCAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI1.Name = "lblTCAI1"
        Me.lblTCAI1.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI1.TabIndex = 233
        Me.lblTCAI1.Text = "AI1"
        Me.lblTCAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCAI0
        '
        Me.lblTCAI0.AutoSize = True
        Me.lblTCAI0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCAI0.Location = New System.Drawing.Point(40, 21)
        Me.lblTCAI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTCAI0.Name = "lblTCAI0"
        Me.lblTCAI0.Size = New System.Drawing.Size(28, 14)
        Me.lblTCAI0.TabIndex = 232
        Me.lblTCAI0.Text = "AI0"
        Me.lblTCAI0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCode7
        '
        Me.cboCode7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode7.FormattingEnabled = True
        Me.cboCode7.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode7.Location = New System.Drawing.Point(69, 185)
        Me.cboCode7.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode7.Name = "cboCode7"
        Me.cboCode7.Size = New System.Drawing.Size(190, 22)
        Me.cboCode7.TabIndex = 14
        '
        'cboCode6
        '
        Me.cboCode6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode6.FormattingEnabled = True
        Me.cboCode6.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode6.Location = New System.Drawing.Point(69, 161)
        Me.cboCode6.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode6.Name = "cboCode6"
        Me.cboCode6.Size = New System.Drawing.Size(190, 22)
        Me.cboCode6.TabIndex = 12
        '
        'cboCode5
        '
        Me.cboCode5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode5.FormattingEnabled = True
        Me.cboCode5.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode5.Location = New System.Drawing.Point(69, 137)
        Me.cboCode5.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode5.Name = "cboCode5"
        Me.cboCode5.Size = New System.Drawing.Size(190, 22)
        Me.cboCode5.TabIndex = 10
        '
        'cboCode4
        '
        Me.cboCode4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode4.FormattingEnabled = True
        Me.cboCode4.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode4.Location = New System.Drawing.Point(69, 113)
        Me.cboCode4.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode4.Name = "cboCode4"
        Me.cboCode4.Size = New System.Drawing.Size(190, 22)
        Me.cboCode4.TabIndex = 8
        '
        'cboCode3
        '
        Me.cboCode3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode3.FormattingEnabled = True
        Me.cboCode3.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode3.Location = New System.Drawing.Point(69, 89)
        Me.cboCode3.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode3.Name = "cboCode3"
        Me.cboCode3.Size = New System.Drawing.Size(190, 22)
        Me.cboCode3.TabIndex = 6
        '
        'cboCode2
        '
        Me.cboCode2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode2.FormattingEnabled = True
        Me.cboCode2.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode2.Location = New System.Drawing.Point(69, 65)
        Me.cboCode2.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode2.Name = "cboCode2"
        Me.cboCode2.Size = New System.Drawing.Size(190, 22)
        Me.cboCode2.TabIndex = 4
        '
        'cboCode1
        '
        Me.cboCode1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode1.FormattingEnabled = True
        Me.cboCode1.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode1.Location = New System.Drawing.Point(69, 41)
        Me.cboCode1.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode1.Name = "cboCode1"
        Me.cboCode1.Size = New System.Drawing.Size(190, 22)
        Me.cboCode1.TabIndex = 2
        '
        'cboCode0
        '
        Me.cboCode0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCode0.FormattingEnabled = True
        Me.cboCode0.Items.AddRange(New Object() {"2~10 V", "0~10 V"})
        Me.cboCode0.Location = New System.Drawing.Point(69, 17)
        Me.cboCode0.Margin = New System.Windows.Forms.Padding(2)
        Me.cboCode0.Name = "cboCode0"
        Me.cboCode0.Size = New System.Drawing.Size(190, 22)
        Me.cboCode0.TabIndex = 0
        '
        'cmdUpdateCode
        '
        Me.cmdUpdateCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateCode.Location = New System.Drawing.Point(166, 216)
        Me.cmdUpdateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCode.Name = "cmdUpdateCode"
        Me.cmdUpdateCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateCode.TabIndex = 17
        Me.cmdUpdateCode.Text = "Update"
        Me.cmdUpdateCode.UseVisualStyleBackColor = True
        '
        'cmdRestoreCode
        '
        Me.cmdRestoreCode.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreCode.Location = New System.Drawing.Point(75, 216)
        Me.cmdRestoreCode.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCode.Name = "cmdRestoreCode"
        Me.cmdRestoreCode.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreCode.TabIndex = 16
        Me.cmdRestoreCode.Text = "Restore"
        Me.cmdRestoreCode.UseVisualStyleBackColor = True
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
        Me.TabMisc.Controls.Add(Me.lblCJC)
        Me.TabMisc.Controls.Add(Me.txtCJC)
        Me.TabMisc.Location = New System.Drawing.Point(4, 23)
        Me.TabMisc.Name = "TabMisc"
        Me.TabMisc.Size = New System.Drawing.Size(303, 255)
        Me.TabMisc.TabIndex = 5
        Me.TabMisc.Text = "Miscellaneous"
        '
        'cmdUpdateMisc
        '
        Me.cmdUpdateMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdUpdateMisc.Location = New System.Drawing.Point(167, 216)
        Me.cmdUpdateMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateMisc.Name = "cmdUpdateMisc"
        Me.cmdUpdateMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdUpdateMisc.TabIndex = 11
        Me.cmdUpdateMisc.Text = "Update"
        Me.cmdUpdateMisc.UseVisualStyleBackColor = True
        '
        'cmdRestoreMisc
        '
        Me.cmdRestoreMisc.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cmdRestoreMisc.Location = New System.Drawing.Point(76, 216)
        Me.cmdRestoreMisc.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreMisc.Name = "cmdRestoreMisc"
        Me.cmdRestoreMisc.Size = New System.Drawing.Size(62, 28)
        Me.cmdRestoreMisc.TabIndex = 10
        Me.cmdRestoreMisc.Text = "Restore"
        Me.cmdRestoreMisc.UseVisualStyleBackColor = True
        '
        'lblDeg01
        '
        Me.lblDeg01.AutoSize = True
        Me.lblDeg01.Location = New System.Drawing.Point(265, 17)
        Me.lblDeg01.Name = "lblDeg01"
        Me.lblDeg01.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg01.TabIndex = 201
        Me.lblDeg01.Text = "°C"
        '
        'lblDeg00
        '
        Me.lblDeg00.AutoSize = True
        Me.lblDeg00.Location = New System.Drawing.Point(107, 17)
        Me.lblDeg00.Name = "lblDeg00"
        Me.lblDeg00.Size = New System.Drawing.Size(18, 14)
        Me.lblDeg00.TabIndex = 200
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
        Me.grpAIOffset.Controls.Add(Me.lblMisAI1)
        Me.grpAIOffset.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAIOffset.Location = New System.Drawing.Point(17, 46)
        Me.grpAIOffset.Name = "grpAIOffset"
        Me.grpAIOffset.Size = New System.Drawing.Size(269, 160)
        Me.grpAIOffset.TabIndex = 23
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
        Me.lblMisceCalibration.Size = New System.Drawing.Size(106, 14)
        Me.lblMisceCalibration.TabIndex = 207
        Me.lblMisceCalibration.Text = "Calibration Point 10V"
        '
        'lblDeg7
        '
        Me.lblDeg7.AutoSize = True
        Me.lblDeg7.Location = New System.Drawing.Point(219, 131)
        Me.lblDeg7.Name = "lblDeg7"
        Me.lblDeg7.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg7.TabIndex = 206
        Me.lblDeg7.Text = "V"
        '
        'lblDeg6
        '
        Me.lblDeg6.AutoSize = True
        Me.lblDeg6.Location = New System.Drawing.Point(219, 104)
        Me.lblDeg6.Name = "lblDeg6"
        Me.lblDeg6.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg6.TabIndex = 205
        Me.lblDeg6.Text = "V"
        '
        'lblDeg5
        '
        Me.lblDeg5.AutoSize = True
        Me.lblDeg5.Location = New System.Drawing.Point(219, 77)
        Me.lblDeg5.Name = "lblDeg5"
        Me.lblDeg5.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg5.TabIndex = 204
        Me.lblDeg5.Text = "V"
        '
        'lblDeg4
        '
        Me.lblDeg4.AutoSize = True
        Me.lblDeg4.Location = New System.Drawing.Point(219, 50)
        Me.lblDeg4.Name = "lblDeg4"
        Me.lblDeg4.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg4.TabIndex = 203
        Me.lblDeg4.Text = "V"
        '
        'lblDeg3
        '
        Me.lblDeg3.AutoSize = True
        Me.lblDeg3.Location = New System.Drawing.Point(92, 131)
        Me.lblDeg3.Name = "lblDeg3"
        Me.lblDeg3.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg3.TabIndex = 202
        Me.lblDeg3.Text = "V"
        '
        'lblDeg2
        '
        Me.lblDeg2.AutoSize = True
        Me.lblDeg2.Location = New System.Drawing.Point(92, 104)
        Me.lblDeg2.Name = "lblDeg2"
        Me.lblDeg2.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg2.TabIndex = 201
        Me.lblDeg2.Text = "V"
        '
        'lblDeg1
        '
        Me.lblDeg1.AutoSize = True
        Me.lblDeg1.Location = New System.Drawing.Point(92, 77)
        Me.lblDeg1.Name = "lblDeg1"
        Me.lblDeg1.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg1.TabIndex = 200
        Me.lblDeg1.Text = "V"
        '
        'lblDeg0
        '
        Me.lblDeg0.AutoSize = True
        Me.lblDeg0.Location = New System.Drawing.Point(92, 50)
        Me.lblDeg0.Name = "lblDeg0"
        Me.lblDeg0.Size = New System.Drawing.Size(15, 14)
        Me.lblDeg0.TabIndex = 199
        Me.lblDeg0.Text = "V"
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
        'lblMisAI1
        '
        Me.lblMisAI1.Font = New System.Drawing.Font("Courier New", 8.0!)
        Me.lblMisAI1.Location = New System.Drawing.Point(140, 50)
        Me.lblMisAI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMisAI1.Name = "lblMisAI1"
        Me.lblMisAI1.Size = New System.Drawing.Size(29, 15)
        Me.lblMisAI1.TabIndex = 186
        Me.lblMisAI1.Text = "AI1"
        Me.lblMisAI1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCJCOffset
        '
        Me.lblCJCOffset.AutoSize = True
        Me.lblCJCOffset.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCJCOffset.Location = New System.Drawing.Point(143, 17)
        Me.lblCJCOffset.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCJCOffset.Name = "lblCJCOffset"
        Me.lblCJCOffset.Size = New System.Drawing.Size(60, 14)
        Me.lblCJCOffset.TabIndex = 22
        Me.lblCJCOffset.Text = "CJC Offset"
        '
        'txtCJCOffset
        '
        Me.txtCJCOffset.Location = New System.Drawing.Point(203, 14)
        Me.txtCJCOffset.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCJCOffset.Name = "txtCJCOffset"
        Me.txtCJCOffset.Size = New System.Drawing.Size(62, 20)
        Me.txtCJCOffset.TabIndex = 1
        '
        'lblCJC
        '
        Me.lblCJC.AutoSize = True
        Me.lblCJC.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblCJC.Location = New System.Drawing.Point(19, 17)
        Me.lblCJC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCJC.Name = "lblCJC"
        Me.lblCJC.Size = New System.Drawing.Size(26, 14)
        Me.lblCJC.TabIndex = 20
        Me.lblCJC.Text = "CJC"
        '
        'txtCJC
        '
        Me.txtCJC.Enabled = False
        Me.txtCJC.Location = New System.Drawing.Point(45, 14)
        Me.txtCJC.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCJC.Name = "txtCJC"
        Me.txtCJC.ReadOnly = True
        Me.txtCJC.Size = New System.Drawing.Size(62, 20)
        Me.txtCJC.TabIndex = 0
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
        Me.grpARModules.Text = " 1020 Modbus "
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
        Me.lblSN.Location = New System.Drawing.Point(8, 251)
        Me.lblSN.Name = "lblSN"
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
        Me.cboBaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200", "230400", "460800", "921600"})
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
        'ModuleSettingsForm3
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
        Me.Name = "ModuleSettingsForm3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalog1.ResumeLayout(False)
        CType(Me.GridAI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog2.ResumeLayout(False)
        CType(Me.GridAI2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog3.ResumeLayout(False)
        CType(Me.GridAI3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.TabMisc.ResumeLayout(False)
        Me.TabMisc.PerformLayout()
        Me.grpAIOffset.ResumeLayout(False)
        Me.grpAIOffset.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
