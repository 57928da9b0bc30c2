Partial Class frmMotorSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMotorSettings))
        Me.SSTabMain = New System.Windows.Forms.TabControl
        Me.TabStepC1 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtButtonMode1 = New System.Windows.Forms.TextBox
        Me.lblButtonMode1 = New System.Windows.Forms.Label
        Me.grpTableMode1 = New System.Windows.Forms.GroupBox
        Me.optRepeat1 = New System.Windows.Forms.RadioButton
        Me.optSingle1 = New System.Windows.Forms.RadioButton
        Me.grpControlMode1 = New System.Windows.Forms.GroupBox
        Me.optTableMode1 = New System.Windows.Forms.RadioButton
        Me.optButtonMode1 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh1 = New System.Windows.Forms.Button
        Me.cmdRestoreCh1 = New System.Windows.Forms.Button
        Me.Grid1 = New System.Windows.Forms.DataGridView
        Me.c1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.c2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.c3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.c4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabStepC2 = New System.Windows.Forms.TabPage
        Me.Grid2 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtButtonMode2 = New System.Windows.Forms.TextBox
        Me.lblButtonMode2 = New System.Windows.Forms.Label
        Me.grpTableMode2 = New System.Windows.Forms.GroupBox
        Me.optRepeat2 = New System.Windows.Forms.RadioButton
        Me.optSingle2 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh2 = New System.Windows.Forms.Button
        Me.cmdRestoreCh2 = New System.Windows.Forms.Button
        Me.grpControlMode2 = New System.Windows.Forms.GroupBox
        Me.optTableMode2 = New System.Windows.Forms.RadioButton
        Me.optButtonMode2 = New System.Windows.Forms.RadioButton
        Me.TabDCC1 = New System.Windows.Forms.TabPage
        Me.Grid3 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFrequency3 = New System.Windows.Forms.TextBox
        Me.lblFrequency1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtButtonMode3 = New System.Windows.Forms.TextBox
        Me.lblButtonMode3 = New System.Windows.Forms.Label
        Me.grpTableMode3 = New System.Windows.Forms.GroupBox
        Me.optRepeat3 = New System.Windows.Forms.RadioButton
        Me.optSingle3 = New System.Windows.Forms.RadioButton
        Me.grpControlMode3 = New System.Windows.Forms.GroupBox
        Me.optTableMode3 = New System.Windows.Forms.RadioButton
        Me.optButtonMode3 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh3 = New System.Windows.Forms.Button
        Me.cmdRestoreCh3 = New System.Windows.Forms.Button
        Me.TabDCC2 = New System.Windows.Forms.TabPage
        Me.Grid4 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtButtonMode4 = New System.Windows.Forms.TextBox
        Me.lblButtonMode4 = New System.Windows.Forms.Label
        Me.grpTableMode4 = New System.Windows.Forms.GroupBox
        Me.optRepeat4 = New System.Windows.Forms.RadioButton
        Me.optSingle4 = New System.Windows.Forms.RadioButton
        Me.grpControlMode4 = New System.Windows.Forms.GroupBox
        Me.optTableMode4 = New System.Windows.Forms.RadioButton
        Me.optButtonMode4 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh4 = New System.Windows.Forms.Button
        Me.cmdRestoreCh4 = New System.Windows.Forms.Button
        Me.TabDCC3 = New System.Windows.Forms.TabPage
        Me.Grid5 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn4 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFrequency5 = New System.Windows.Forms.TextBox
        Me.lblFrequency2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtButtonMode5 = New System.Windows.Forms.TextBox
        Me.lblButtonMode5 = New System.Windows.Forms.Label
        Me.grpTableMode5 = New System.Windows.Forms.GroupBox
        Me.optRepeat5 = New System.Windows.Forms.RadioButton
        Me.optSingle5 = New System.Windows.Forms.RadioButton
        Me.grpControlMode5 = New System.Windows.Forms.GroupBox
        Me.optTableMode5 = New System.Windows.Forms.RadioButton
        Me.optButtonMode5 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh5 = New System.Windows.Forms.Button
        Me.cmdRestoreCh5 = New System.Windows.Forms.Button
        Me.TabDCC4 = New System.Windows.Forms.TabPage
        Me.Grid6 = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn5 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtButtonMode6 = New System.Windows.Forms.TextBox
        Me.lblButtonMode6 = New System.Windows.Forms.Label
        Me.grpTableMode6 = New System.Windows.Forms.GroupBox
        Me.optRepeat6 = New System.Windows.Forms.RadioButton
        Me.optSingle6 = New System.Windows.Forms.RadioButton
        Me.grpControlMode6 = New System.Windows.Forms.GroupBox
        Me.optTableMode6 = New System.Windows.Forms.RadioButton
        Me.optButtonMode6 = New System.Windows.Forms.RadioButton
        Me.cmdUpdateCh6 = New System.Windows.Forms.Button
        Me.cmdRestoreCh6 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTabMain.SuspendLayout()
        Me.TabStepC1.SuspendLayout()
        Me.grpTableMode1.SuspendLayout()
        Me.grpControlMode1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabStepC2.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTableMode2.SuspendLayout()
        Me.grpControlMode2.SuspendLayout()
        Me.TabDCC1.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTableMode3.SuspendLayout()
        Me.grpControlMode3.SuspendLayout()
        Me.TabDCC2.SuspendLayout()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTableMode4.SuspendLayout()
        Me.grpControlMode4.SuspendLayout()
        Me.TabDCC3.SuspendLayout()
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTableMode5.SuspendLayout()
        Me.grpControlMode5.SuspendLayout()
        Me.TabDCC4.SuspendLayout()
        CType(Me.Grid6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTableMode6.SuspendLayout()
        Me.grpControlMode6.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTabMain
        '
        Me.SSTabMain.Controls.Add(Me.TabStepC1)
        Me.SSTabMain.Controls.Add(Me.TabStepC2)
        Me.SSTabMain.Controls.Add(Me.TabDCC1)
        Me.SSTabMain.Controls.Add(Me.TabDCC2)
        Me.SSTabMain.Controls.Add(Me.TabDCC3)
        Me.SSTabMain.Controls.Add(Me.TabDCC4)
        Me.SSTabMain.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabMain.Location = New System.Drawing.Point(10, 10)
        Me.SSTabMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabMain.Name = "SSTabMain"
        Me.SSTabMain.SelectedIndex = 0
        Me.SSTabMain.Size = New System.Drawing.Size(700, 600)
        Me.SSTabMain.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.txtButtonMode3, "20 ~ 80")
        '
        'TabStepC1
        '
        Me.TabStepC1.BackColor = System.Drawing.SystemColors.Control
        Me.TabStepC1.Controls.Add(Me.Label3)
        Me.TabStepC1.Controls.Add(Me.txtButtonMode1)
        Me.TabStepC1.Controls.Add(Me.lblButtonMode1)
        Me.TabStepC1.Controls.Add(Me.grpTableMode1)
        Me.TabStepC1.Controls.Add(Me.grpControlMode1)
        Me.TabStepC1.Controls.Add(Me.cmdUpdateCh1)
        Me.TabStepC1.Controls.Add(Me.cmdRestoreCh1)
        Me.TabStepC1.Controls.Add(Me.Grid1)
        Me.TabStepC1.ForeColor = System.Drawing.Color.Black
        Me.TabStepC1.Location = New System.Drawing.Point(4, 23)
        Me.TabStepC1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabStepC1.Name = "TabStepC1"
        Me.TabStepC1.Size = New System.Drawing.Size(692, 573)
        Me.TabStepC1.TabIndex = 2
        Me.TabStepC1.Text = "Step Motor Ch1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "10us/step"
        '
        'txtButtonMode1
        '
        Me.txtButtonMode1.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode1.MaxLength = 5
        Me.txtButtonMode1.Name = "txtButtonMode1"
        Me.txtButtonMode1.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode1.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.txtButtonMode1, "1 ~ 65535")
        '
        'lblButtonMode1
        '
        Me.lblButtonMode1.AutoSize = True
        Me.lblButtonMode1.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode1.Name = "lblButtonMode1"
        Me.lblButtonMode1.Size = New System.Drawing.Size(101, 14)
        Me.lblButtonMode1.TabIndex = 81
        Me.lblButtonMode1.Text = "Button Mode Speed"
        '
        'grpTableMode1
        '
        Me.grpTableMode1.Controls.Add(Me.optRepeat1)
        Me.grpTableMode1.Controls.Add(Me.optSingle1)
        Me.grpTableMode1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode1.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode1.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode1.Name = "grpTableMode1"
        Me.grpTableMode1.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode1.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode1.TabIndex = 80
        Me.grpTableMode1.TabStop = False
        Me.grpTableMode1.Text = "  Table Mode Repeat "
        '
        'optRepeat1
        '
        Me.optRepeat1.AutoSize = True
        Me.optRepeat1.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat1.Name = "optRepeat1"
        Me.optRepeat1.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat1.TabIndex = 3
        Me.optRepeat1.Text = "Repeat"
        Me.optRepeat1.UseVisualStyleBackColor = True
        '
        'optSingle1
        '
        Me.optSingle1.AutoSize = True
        Me.optSingle1.Checked = True
        Me.optSingle1.Location = New System.Drawing.Point(20, 22)
        Me.optSingle1.Name = "optSingle1"
        Me.optSingle1.Size = New System.Drawing.Size(60, 19)
        Me.optSingle1.TabIndex = 2
        Me.optSingle1.TabStop = True
        Me.optSingle1.Text = "Single"
        Me.optSingle1.UseVisualStyleBackColor = True
        '
        'grpControlMode1
        '
        Me.grpControlMode1.Controls.Add(Me.optTableMode1)
        Me.grpControlMode1.Controls.Add(Me.optButtonMode1)
        Me.grpControlMode1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode1.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode1.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode1.Name = "grpControlMode1"
        Me.grpControlMode1.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode1.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode1.TabIndex = 79
        Me.grpControlMode1.TabStop = False
        Me.grpControlMode1.Text = " Control Mode "
        '
        'optTableMode1
        '
        Me.optTableMode1.AutoSize = True
        Me.optTableMode1.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode1.Name = "optTableMode1"
        Me.optTableMode1.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode1.TabIndex = 1
        Me.optTableMode1.Text = "Table Mode"
        Me.optTableMode1.UseVisualStyleBackColor = True
        '
        'optButtonMode1
        '
        Me.optButtonMode1.AutoSize = True
        Me.optButtonMode1.Checked = True
        Me.optButtonMode1.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode1.Name = "optButtonMode1"
        Me.optButtonMode1.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode1.TabIndex = 0
        Me.optButtonMode1.TabStop = True
        Me.optButtonMode1.Text = "Button Mode"
        Me.optButtonMode1.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh1
        '
        Me.cmdUpdateCh1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh1.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh1.Name = "cmdUpdateCh1"
        Me.cmdUpdateCh1.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh1.TabIndex = 78
        Me.cmdUpdateCh1.Text = "Update"
        Me.cmdUpdateCh1.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh1
        '
        Me.cmdRestoreCh1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh1.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh1.Name = "cmdRestoreCh1"
        Me.cmdRestoreCh1.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh1.TabIndex = 77
        Me.cmdRestoreCh1.Text = "Restore"
        Me.cmdRestoreCh1.UseVisualStyleBackColor = True
        '
        'Grid1
        '
        Me.Grid1.AllowUserToAddRows = False
        Me.Grid1.AllowUserToDeleteRows = False
        Me.Grid1.AllowUserToResizeColumns = False
        Me.Grid1.AllowUserToResizeRows = False
        Me.Grid1.BackgroundColor = System.Drawing.Color.White
        Me.Grid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.c1, Me.c2, Me.c3, Me.c4})
        Me.Grid1.Location = New System.Drawing.Point(189, 15)
        Me.Grid1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.RowHeadersVisible = False
        Me.Grid1.RowTemplate.Height = 24
        Me.Grid1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid1.ShowRowErrors = False
        Me.Grid1.Size = New System.Drawing.Size(490, 545)
        Me.Grid1.TabIndex = 76
        '
        'c1
        '
        Me.c1.HeaderText = "Ordinal"
        Me.c1.Name = "c1"
        Me.c1.ReadOnly = True
        Me.c1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.c1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.c1.Width = 60
        '
        'c2
        '
        Me.c2.HeaderText = "Direction"
        Me.c2.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver"})
        Me.c2.Name = "c2"
        Me.c2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.c2.Width = 160
        '
        'c3
        '
        Me.c3.HeaderText = "Speed/Step"
        Me.c3.Name = "c3"
        Me.c3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.c3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'c4
        '
        Me.c4.HeaderText = "Total Step Number"
        Me.c4.Name = "c4"
        Me.c4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.c4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.c4.Width = 150
        '
        'TabStepC2
        '
        Me.TabStepC2.BackColor = System.Drawing.SystemColors.Control
        Me.TabStepC2.Controls.Add(Me.Grid2)
        Me.TabStepC2.Controls.Add(Me.Label1)
        Me.TabStepC2.Controls.Add(Me.txtButtonMode2)
        Me.TabStepC2.Controls.Add(Me.lblButtonMode2)
        Me.TabStepC2.Controls.Add(Me.grpTableMode2)
        Me.TabStepC2.Controls.Add(Me.cmdUpdateCh2)
        Me.TabStepC2.Controls.Add(Me.cmdRestoreCh2)
        Me.TabStepC2.Controls.Add(Me.grpControlMode2)
        Me.TabStepC2.Location = New System.Drawing.Point(4, 23)
        Me.TabStepC2.Margin = New System.Windows.Forms.Padding(2)
        Me.TabStepC2.Name = "TabStepC2"
        Me.TabStepC2.Padding = New System.Windows.Forms.Padding(2)
        Me.TabStepC2.Size = New System.Drawing.Size(692, 573)
        Me.TabStepC2.TabIndex = 0
        Me.TabStepC2.Text = "Step Motor Ch2"
        '
        'Grid2
        '
        Me.Grid2.AllowUserToAddRows = False
        Me.Grid2.AllowUserToDeleteRows = False
        Me.Grid2.AllowUserToResizeColumns = False
        Me.Grid2.AllowUserToResizeRows = False
        Me.Grid2.BackgroundColor = System.Drawing.Color.White
        Me.Grid2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewComboBoxColumn2, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.Grid2.Location = New System.Drawing.Point(189, 15)
        Me.Grid2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.RowHeadersVisible = False
        Me.Grid2.RowTemplate.Height = 24
        Me.Grid2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid2.ShowRowErrors = False
        Me.Grid2.Size = New System.Drawing.Size(490, 545)
        Me.Grid2.TabIndex = 89
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Ordinal"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.HeaderText = "Direction"
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver"})
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComboBoxColumn2.Width = 160
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Speed/Step"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Total Step Number"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(78, 207)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 14)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "10us/step"
        '
        'txtButtonMode2
        '
        Me.txtButtonMode2.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode2.MaxLength = 5
        Me.txtButtonMode2.Name = "txtButtonMode2"
        Me.txtButtonMode2.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode2.TabIndex = 87
        Me.ToolTip1.SetToolTip(Me.txtButtonMode2, "1 ~ 65535")
        '
        'lblButtonMode2
        '
        Me.lblButtonMode2.AutoSize = True
        Me.lblButtonMode2.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode2.Name = "lblButtonMode2"
        Me.lblButtonMode2.Size = New System.Drawing.Size(101, 14)
        Me.lblButtonMode2.TabIndex = 86
        Me.lblButtonMode2.Text = "Button Mode Speed"
        '
        'grpTableMode2
        '
        Me.grpTableMode2.Controls.Add(Me.optRepeat2)
        Me.grpTableMode2.Controls.Add(Me.optSingle2)
        Me.grpTableMode2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode2.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode2.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode2.Name = "grpTableMode2"
        Me.grpTableMode2.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode2.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode2.TabIndex = 83
        Me.grpTableMode2.TabStop = False
        Me.grpTableMode2.Text = "  Table Mode Repeat "
        '
        'optRepeat2
        '
        Me.optRepeat2.AutoSize = True
        Me.optRepeat2.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat2.Name = "optRepeat2"
        Me.optRepeat2.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat2.TabIndex = 3
        Me.optRepeat2.Text = "Repeat"
        Me.optRepeat2.UseVisualStyleBackColor = True
        '
        'optSingle2
        '
        Me.optSingle2.AutoSize = True
        Me.optSingle2.Checked = True
        Me.optSingle2.Location = New System.Drawing.Point(20, 22)
        Me.optSingle2.Name = "optSingle2"
        Me.optSingle2.Size = New System.Drawing.Size(60, 19)
        Me.optSingle2.TabIndex = 2
        Me.optSingle2.TabStop = True
        Me.optSingle2.Text = "Single"
        Me.optSingle2.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh2
        '
        Me.cmdUpdateCh2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh2.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh2.Name = "cmdUpdateCh2"
        Me.cmdUpdateCh2.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh2.TabIndex = 82
        Me.cmdUpdateCh2.Text = "Update"
        Me.cmdUpdateCh2.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh2
        '
        Me.cmdRestoreCh2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh2.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh2.Name = "cmdRestoreCh2"
        Me.cmdRestoreCh2.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh2.TabIndex = 81
        Me.cmdRestoreCh2.Text = "Restore"
        Me.cmdRestoreCh2.UseVisualStyleBackColor = True
        '
        'grpControlMode2
        '
        Me.grpControlMode2.Controls.Add(Me.optTableMode2)
        Me.grpControlMode2.Controls.Add(Me.optButtonMode2)
        Me.grpControlMode2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode2.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode2.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode2.Name = "grpControlMode2"
        Me.grpControlMode2.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode2.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode2.TabIndex = 80
        Me.grpControlMode2.TabStop = False
        Me.grpControlMode2.Text = " Control Mode "
        '
        'optTableMode2
        '
        Me.optTableMode2.AutoSize = True
        Me.optTableMode2.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode2.Name = "optTableMode2"
        Me.optTableMode2.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode2.TabIndex = 1
        Me.optTableMode2.Text = "Table Mode"
        Me.optTableMode2.UseVisualStyleBackColor = True
        '
        'optButtonMode2
        '
        Me.optButtonMode2.AutoSize = True
        Me.optButtonMode2.Checked = True
        Me.optButtonMode2.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode2.Name = "optButtonMode2"
        Me.optButtonMode2.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode2.TabIndex = 0
        Me.optButtonMode2.TabStop = True
        Me.optButtonMode2.Text = "Button Mode"
        Me.optButtonMode2.UseVisualStyleBackColor = True
        '
        'TabDCC1
        '
        Me.TabDCC1.BackColor = System.Drawing.SystemColors.Control
        Me.TabDCC1.Controls.Add(Me.Grid3)
        Me.TabDCC1.Controls.Add(Me.Label8)
        Me.TabDCC1.Controls.Add(Me.txtFrequency3)
        Me.TabDCC1.Controls.Add(Me.lblFrequency1)
        Me.TabDCC1.Controls.Add(Me.Label5)
        Me.TabDCC1.Controls.Add(Me.txtButtonMode3)
        Me.TabDCC1.Controls.Add(Me.lblButtonMode3)
        Me.TabDCC1.Controls.Add(Me.grpTableMode3)
        Me.TabDCC1.Controls.Add(Me.grpControlMode3)
        Me.TabDCC1.Controls.Add(Me.cmdUpdateCh3)
        Me.TabDCC1.Controls.Add(Me.cmdRestoreCh3)
        Me.TabDCC1.Location = New System.Drawing.Point(4, 23)
        Me.TabDCC1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabDCC1.Name = "TabDCC1"
        Me.TabDCC1.Padding = New System.Windows.Forms.Padding(2)
        Me.TabDCC1.Size = New System.Drawing.Size(692, 573)
        Me.TabDCC1.TabIndex = 1
        Me.TabDCC1.Text = "DC Motor Ch1"
        '
        'Grid3
        '
        Me.Grid3.AllowUserToAddRows = False
        Me.Grid3.AllowUserToDeleteRows = False
        Me.Grid3.AllowUserToResizeColumns = False
        Me.Grid3.AllowUserToResizeRows = False
        Me.Grid3.BackgroundColor = System.Drawing.Color.White
        Me.Grid3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewComboBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3})
        Me.Grid3.Location = New System.Drawing.Point(189, 15)
        Me.Grid3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.RowHeadersVisible = False
        Me.Grid3.RowTemplate.Height = 24
        Me.Grid3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid3.ShowRowErrors = False
        Me.Grid3.Size = New System.Drawing.Size(490, 545)
        Me.Grid3.TabIndex = 93
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ordinal"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 60
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.HeaderText = "Direction"
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver", "2 : Forward Speed Driver", "3 : Reverse Speed Driver"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComboBoxColumn1.Width = 160
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "DC Duty Cycle "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "DC Total Oper Time"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(78, 263)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 14)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "KHz"
        '
        'txtFrequency3
        '
        Me.txtFrequency3.Location = New System.Drawing.Point(12, 260)
        Me.txtFrequency3.MaxLength = 3
        Me.txtFrequency3.Name = "txtFrequency3"
        Me.txtFrequency3.Size = New System.Drawing.Size(64, 20)
        Me.txtFrequency3.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.txtFrequency3, "1 ~ 200")
        '
        'lblFrequency1
        '
        Me.lblFrequency1.AutoSize = True
        Me.lblFrequency1.Location = New System.Drawing.Point(10, 242)
        Me.lblFrequency1.Name = "lblFrequency1"
        Me.lblFrequency1.Size = New System.Drawing.Size(103, 14)
        Me.lblFrequency1.TabIndex = 90
        Me.lblFrequency1.Text = "Ch1 Ch2 Frequency"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 207)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 14)
        Me.Label5.TabIndex = 89
        Me.Label5.Text = "%"
        '
        'txtButtonMode3
        '
        Me.txtButtonMode3.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode3.MaxLength = 2
        Me.txtButtonMode3.Name = "txtButtonMode3"
        Me.txtButtonMode3.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode3.TabIndex = 88
        '
        'lblButtonMode3
        '
        Me.lblButtonMode3.AutoSize = True
        Me.lblButtonMode3.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode3.Name = "lblButtonMode3"
        Me.lblButtonMode3.Size = New System.Drawing.Size(121, 14)
        Me.lblButtonMode3.TabIndex = 87
        Me.lblButtonMode3.Text = "Button Mode Plus Wave"
        '
        'grpTableMode3
        '
        Me.grpTableMode3.Controls.Add(Me.optRepeat3)
        Me.grpTableMode3.Controls.Add(Me.optSingle3)
        Me.grpTableMode3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode3.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode3.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode3.Name = "grpTableMode3"
        Me.grpTableMode3.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode3.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode3.TabIndex = 86
        Me.grpTableMode3.TabStop = False
        Me.grpTableMode3.Text = "  Table Mode Repeat "
        '
        'optRepeat3
        '
        Me.optRepeat3.AutoSize = True
        Me.optRepeat3.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat3.Name = "optRepeat3"
        Me.optRepeat3.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat3.TabIndex = 3
        Me.optRepeat3.Text = "Repeat"
        Me.optRepeat3.UseVisualStyleBackColor = True
        '
        'optSingle3
        '
        Me.optSingle3.AutoSize = True
        Me.optSingle3.Checked = True
        Me.optSingle3.Location = New System.Drawing.Point(20, 22)
        Me.optSingle3.Name = "optSingle3"
        Me.optSingle3.Size = New System.Drawing.Size(60, 19)
        Me.optSingle3.TabIndex = 2
        Me.optSingle3.TabStop = True
        Me.optSingle3.Text = "Single"
        Me.optSingle3.UseVisualStyleBackColor = True
        '
        'grpControlMode3
        '
        Me.grpControlMode3.Controls.Add(Me.optTableMode3)
        Me.grpControlMode3.Controls.Add(Me.optButtonMode3)
        Me.grpControlMode3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode3.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode3.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode3.Name = "grpControlMode3"
        Me.grpControlMode3.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode3.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode3.TabIndex = 85
        Me.grpControlMode3.TabStop = False
        Me.grpControlMode3.Text = " Control Mode "
        '
        'optTableMode3
        '
        Me.optTableMode3.AutoSize = True
        Me.optTableMode3.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode3.Name = "optTableMode3"
        Me.optTableMode3.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode3.TabIndex = 1
        Me.optTableMode3.Text = "Table Mode"
        Me.optTableMode3.UseVisualStyleBackColor = True
        '
        'optButtonMode3
        '
        Me.optButtonMode3.AutoSize = True
        Me.optButtonMode3.Checked = True
        Me.optButtonMode3.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode3.Name = "optButtonMode3"
        Me.optButtonMode3.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode3.TabIndex = 0
        Me.optButtonMode3.TabStop = True
        Me.optButtonMode3.Text = "Button Mode"
        Me.optButtonMode3.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh3
        '
        Me.cmdUpdateCh3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh3.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh3.Name = "cmdUpdateCh3"
        Me.cmdUpdateCh3.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh3.TabIndex = 84
        Me.cmdUpdateCh3.Text = "Update"
        Me.cmdUpdateCh3.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh3
        '
        Me.cmdRestoreCh3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh3.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh3.Name = "cmdRestoreCh3"
        Me.cmdRestoreCh3.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh3.TabIndex = 83
        Me.cmdRestoreCh3.Text = "Restore"
        Me.cmdRestoreCh3.UseVisualStyleBackColor = True
        '
        'TabDCC2
        '
        Me.TabDCC2.BackColor = System.Drawing.SystemColors.Control
        Me.TabDCC2.Controls.Add(Me.Grid4)
        Me.TabDCC2.Controls.Add(Me.Label7)
        Me.TabDCC2.Controls.Add(Me.txtButtonMode4)
        Me.TabDCC2.Controls.Add(Me.lblButtonMode4)
        Me.TabDCC2.Controls.Add(Me.grpTableMode4)
        Me.TabDCC2.Controls.Add(Me.grpControlMode4)
        Me.TabDCC2.Controls.Add(Me.cmdUpdateCh4)
        Me.TabDCC2.Controls.Add(Me.cmdRestoreCh4)
        Me.TabDCC2.Location = New System.Drawing.Point(4, 23)
        Me.TabDCC2.Name = "TabDCC2"
        Me.TabDCC2.Size = New System.Drawing.Size(692, 573)
        Me.TabDCC2.TabIndex = 3
        Me.TabDCC2.Text = "DC Motor Ch2"
        '
        'Grid4
        '
        Me.Grid4.AllowUserToAddRows = False
        Me.Grid4.AllowUserToDeleteRows = False
        Me.Grid4.AllowUserToResizeColumns = False
        Me.Grid4.AllowUserToResizeRows = False
        Me.Grid4.BackgroundColor = System.Drawing.Color.White
        Me.Grid4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewComboBoxColumn3, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9})
        Me.Grid4.Location = New System.Drawing.Point(189, 15)
        Me.Grid4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid4.Name = "Grid4"
        Me.Grid4.RowHeadersVisible = False
        Me.Grid4.RowTemplate.Height = 24
        Me.Grid4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid4.ShowRowErrors = False
        Me.Grid4.Size = New System.Drawing.Size(490, 545)
        Me.Grid4.TabIndex = 94
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Ordinal"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 60
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.HeaderText = "Direction"
        Me.DataGridViewComboBoxColumn3.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver", "2 : Forward Speed Driver", "3 : Reverse Speed Driver"})
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComboBoxColumn3.Width = 160
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "DC Duty Cycle "
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "DC Total Oper Time"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 150
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(78, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 14)
        Me.Label7.TabIndex = 89
        Me.Label7.Text = "%"
        '
        'txtButtonMode4
        '
        Me.txtButtonMode4.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode4.MaxLength = 2
        Me.txtButtonMode4.Name = "txtButtonMode4"
        Me.txtButtonMode4.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode4.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.txtButtonMode4, "20 ~ 80")
        '
        'lblButtonMode4
        '
        Me.lblButtonMode4.AutoSize = True
        Me.lblButtonMode4.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode4.Name = "lblButtonMode4"
        Me.lblButtonMode4.Size = New System.Drawing.Size(121, 14)
        Me.lblButtonMode4.TabIndex = 87
        Me.lblButtonMode4.Text = "Button Mode Plus Wave"
        '
        'grpTableMode4
        '
        Me.grpTableMode4.Controls.Add(Me.optRepeat4)
        Me.grpTableMode4.Controls.Add(Me.optSingle4)
        Me.grpTableMode4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode4.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode4.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode4.Name = "grpTableMode4"
        Me.grpTableMode4.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode4.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode4.TabIndex = 86
        Me.grpTableMode4.TabStop = False
        Me.grpTableMode4.Text = "  Table Mode Repeat "
        '
        'optRepeat4
        '
        Me.optRepeat4.AutoSize = True
        Me.optRepeat4.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat4.Name = "optRepeat4"
        Me.optRepeat4.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat4.TabIndex = 3
        Me.optRepeat4.Text = "Repeat"
        Me.optRepeat4.UseVisualStyleBackColor = True
        '
        'optSingle4
        '
        Me.optSingle4.AutoSize = True
        Me.optSingle4.Checked = True
        Me.optSingle4.Location = New System.Drawing.Point(20, 22)
        Me.optSingle4.Name = "optSingle4"
        Me.optSingle4.Size = New System.Drawing.Size(60, 19)
        Me.optSingle4.TabIndex = 2
        Me.optSingle4.TabStop = True
        Me.optSingle4.Text = "Single"
        Me.optSingle4.UseVisualStyleBackColor = True
        '
        'grpControlMode4
        '
        Me.grpControlMode4.Controls.Add(Me.optTableMode4)
        Me.grpControlMode4.Controls.Add(Me.optButtonMode4)
        Me.grpControlMode4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode4.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode4.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode4.Name = "grpControlMode4"
        Me.grpControlMode4.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode4.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode4.TabIndex = 85
        Me.grpControlMode4.TabStop = False
        Me.grpControlMode4.Text = " Control Mode "
        '
        'optTableMode4
        '
        Me.optTableMode4.AutoSize = True
        Me.optTableMode4.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode4.Name = "optTableMode4"
        Me.optTableMode4.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode4.TabIndex = 1
        Me.optTableMode4.Text = "Table Mode"
        Me.optTableMode4.UseVisualStyleBackColor = True
        '
        'optButtonMode4
        '
        Me.optButtonMode4.AutoSize = True
        Me.optButtonMode4.Checked = True
        Me.optButtonMode4.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode4.Name = "optButtonMode4"
        Me.optButtonMode4.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode4.TabIndex = 0
        Me.optButtonMode4.TabStop = True
        Me.optButtonMode4.Text = "Button Mode"
        Me.optButtonMode4.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh4
        '
        Me.cmdUpdateCh4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh4.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh4.Name = "cmdUpdateCh4"
        Me.cmdUpdateCh4.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh4.TabIndex = 84
        Me.cmdUpdateCh4.Text = "Update"
        Me.cmdUpdateCh4.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh4
        '
        Me.cmdRestoreCh4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh4.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh4.Name = "cmdRestoreCh4"
        Me.cmdRestoreCh4.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh4.TabIndex = 83
        Me.cmdRestoreCh4.Text = "Restore"
        Me.cmdRestoreCh4.UseVisualStyleBackColor = True
        '
        'TabDCC3
        '
        Me.TabDCC3.BackColor = System.Drawing.SystemColors.Control
        Me.TabDCC3.Controls.Add(Me.Grid5)
        Me.TabDCC3.Controls.Add(Me.Label2)
        Me.TabDCC3.Controls.Add(Me.txtFrequency5)
        Me.TabDCC3.Controls.Add(Me.lblFrequency2)
        Me.TabDCC3.Controls.Add(Me.Label9)
        Me.TabDCC3.Controls.Add(Me.txtButtonMode5)
        Me.TabDCC3.Controls.Add(Me.lblButtonMode5)
        Me.TabDCC3.Controls.Add(Me.grpTableMode5)
        Me.TabDCC3.Controls.Add(Me.grpControlMode5)
        Me.TabDCC3.Controls.Add(Me.cmdUpdateCh5)
        Me.TabDCC3.Controls.Add(Me.cmdRestoreCh5)
        Me.TabDCC3.Location = New System.Drawing.Point(4, 23)
        Me.TabDCC3.Name = "TabDCC3"
        Me.TabDCC3.Size = New System.Drawing.Size(692, 573)
        Me.TabDCC3.TabIndex = 4
        Me.TabDCC3.Text = "DC Motor Ch3"
        '
        'Grid5
        '
        Me.Grid5.AllowUserToAddRows = False
        Me.Grid5.AllowUserToDeleteRows = False
        Me.Grid5.AllowUserToResizeColumns = False
        Me.Grid5.AllowUserToResizeRows = False
        Me.Grid5.BackgroundColor = System.Drawing.Color.White
        Me.Grid5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn10, Me.DataGridViewComboBoxColumn4, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12})
        Me.Grid5.Location = New System.Drawing.Point(189, 15)
        Me.Grid5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid5.Name = "Grid5"
        Me.Grid5.RowHeadersVisible = False
        Me.Grid5.RowTemplate.Height = 24
        Me.Grid5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid5.ShowRowErrors = False
        Me.Grid5.Size = New System.Drawing.Size(490, 545)
        Me.Grid5.TabIndex = 96
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Ordinal"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 60
        '
        'DataGridViewComboBoxColumn4
        '
        Me.DataGridViewComboBoxColumn4.HeaderText = "Direction"
        Me.DataGridViewComboBoxColumn4.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver", "2 : Forward Speed Driver", "3 : Reverse Speed Driver"})
        Me.DataGridViewComboBoxColumn4.Name = "DataGridViewComboBoxColumn4"
        Me.DataGridViewComboBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComboBoxColumn4.Width = 160
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "DC Duty Cycle "
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "DC Total Oper Time"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 263)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 14)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "KHz"
        '
        'txtFrequency5
        '
        Me.txtFrequency5.Location = New System.Drawing.Point(12, 260)
        Me.txtFrequency5.MaxLength = 3
        Me.txtFrequency5.Name = "txtFrequency5"
        Me.txtFrequency5.Size = New System.Drawing.Size(64, 20)
        Me.txtFrequency5.TabIndex = 94
        Me.ToolTip1.SetToolTip(Me.txtFrequency5, "1 ~ 200")
        '
        'lblFrequency2
        '
        Me.lblFrequency2.AutoSize = True
        Me.lblFrequency2.Location = New System.Drawing.Point(10, 242)
        Me.lblFrequency2.Name = "lblFrequency2"
        Me.lblFrequency2.Size = New System.Drawing.Size(103, 14)
        Me.lblFrequency2.TabIndex = 93
        Me.lblFrequency2.Text = "Ch3 Ch4 Frequency"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(78, 207)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 14)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "%"
        '
        'txtButtonMode5
        '
        Me.txtButtonMode5.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode5.MaxLength = 2
        Me.txtButtonMode5.Name = "txtButtonMode5"
        Me.txtButtonMode5.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode5.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.txtButtonMode5, "20 ~ 80")
        '
        'lblButtonMode5
        '
        Me.lblButtonMode5.AutoSize = True
        Me.lblButtonMode5.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode5.Name = "lblButtonMode5"
        Me.lblButtonMode5.Size = New System.Drawing.Size(121, 14)
        Me.lblButtonMode5.TabIndex = 87
        Me.lblButtonMode5.Text = "Button Mode Plus Wave"
        '
        'grpTableMode5
        '
        Me.grpTableMode5.Controls.Add(Me.optRepeat5)
        Me.grpTableMode5.Controls.Add(Me.optSingle5)
        Me.grpTableMode5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode5.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode5.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode5.Name = "grpTableMode5"
        Me.grpTableMode5.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode5.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode5.TabIndex = 86
        Me.grpTableMode5.TabStop = False
        Me.grpTableMode5.Text = "  Table Mode Repeat "
        '
        'optRepeat5
        '
        Me.optRepeat5.AutoSize = True
        Me.optRepeat5.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat5.Name = "optRepeat5"
        Me.optRepeat5.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat5.TabIndex = 3
        Me.optRepeat5.Text = "Repeat"
        Me.optRepeat5.UseVisualStyleBackColor = True
        '
        'optSingle5
        '
        Me.optSingle5.AutoSize = True
        Me.optSingle5.Checked = True
        Me.optSingle5.Location = New System.Drawing.Point(20, 22)
        Me.optSingle5.Name = "optSingle5"
        Me.optSingle5.Size = New System.Drawing.Size(60, 19)
        Me.optSingle5.TabIndex = 2
        Me.optSingle5.TabStop = True
        Me.optSingle5.Text = "Single"
        Me.optSingle5.UseVisualStyleBackColor = True
        '
        'grpControlMode5
        '
        Me.grpControlMode5.Controls.Add(Me.optTableMode5)
        Me.grpControlMode5.Controls.Add(Me.optButtonMode5)
        Me.grpControlMode5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode5.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode5.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode5.Name = "grpControlMode5"
        Me.grpControlMode5.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode5.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode5.TabIndex = 85
        Me.grpControlMode5.TabStop = False
        Me.grpControlMode5.Text = " Control Mode "
        '
        'optTableMode5
        '
        Me.optTableMode5.AutoSize = True
        Me.optTableMode5.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode5.Name = "optTableMode5"
        Me.optTableMode5.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode5.TabIndex = 1
        Me.optTableMode5.Text = "Table Mode"
        Me.optTableMode5.UseVisualStyleBackColor = True
        '
        'optButtonMode5
        '
        Me.optButtonMode5.AutoSize = True
        Me.optButtonMode5.Checked = True
        Me.optButtonMode5.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode5.Name = "optButtonMode5"
        Me.optButtonMode5.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode5.TabIndex = 0
        Me.optButtonMode5.TabStop = True
        Me.optButtonMode5.Text = "Button Mode"
        Me.optButtonMode5.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh5
        '
        Me.cmdUpdateCh5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh5.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh5.Name = "cmdUpdateCh5"
        Me.cmdUpdateCh5.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh5.TabIndex = 84
        Me.cmdUpdateCh5.Text = "Update"
        Me.cmdUpdateCh5.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh5
        '
        Me.cmdRestoreCh5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh5.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh5.Name = "cmdRestoreCh5"
        Me.cmdRestoreCh5.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh5.TabIndex = 83
        Me.cmdRestoreCh5.Text = "Restore"
        Me.cmdRestoreCh5.UseVisualStyleBackColor = True
        '
        'TabDCC4
        '
        Me.TabDCC4.BackColor = System.Drawing.SystemColors.Control
        Me.TabDCC4.Controls.Add(Me.Grid6)
        Me.TabDCC4.Controls.Add(Me.Label11)
        Me.TabDCC4.Controls.Add(Me.txtButtonMode6)
        Me.TabDCC4.Controls.Add(Me.lblButtonMode6)
        Me.TabDCC4.Controls.Add(Me.grpTableMode6)
        Me.TabDCC4.Controls.Add(Me.grpControlMode6)
        Me.TabDCC4.Controls.Add(Me.cmdUpdateCh6)
        Me.TabDCC4.Controls.Add(Me.cmdRestoreCh6)
        Me.TabDCC4.Location = New System.Drawing.Point(4, 23)
        Me.TabDCC4.Name = "TabDCC4"
        Me.TabDCC4.Size = New System.Drawing.Size(692, 573)
        Me.TabDCC4.TabIndex = 5
        Me.TabDCC4.Text = "DC Motor Ch4"
        '
        'Grid6
        '
        Me.Grid6.AllowUserToAddRows = False
        Me.Grid6.AllowUserToDeleteRows = False
        Me.Grid6.AllowUserToResizeColumns = False
        Me.Grid6.AllowUserToResizeRows = False
        Me.Grid6.BackgroundColor = System.Drawing.Color.White
        Me.Grid6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.DataGridViewComboBoxColumn5, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15})
        Me.Grid6.Location = New System.Drawing.Point(189, 15)
        Me.Grid6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Grid6.Name = "Grid6"
        Me.Grid6.RowHeadersVisible = False
        Me.Grid6.RowTemplate.Height = 24
        Me.Grid6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Grid6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid6.ShowRowErrors = False
        Me.Grid6.Size = New System.Drawing.Size(490, 545)
        Me.Grid6.TabIndex = 94
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Ordinal"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'DataGridViewComboBoxColumn5
        '
        Me.DataGridViewComboBoxColumn5.HeaderText = "Direction"
        Me.DataGridViewComboBoxColumn5.Items.AddRange(New Object() {"0 : Forward Driver", "1 : Reverse Driver", "2 : Forward Speed Driver", "3 : Reverse Speed Driver"})
        Me.DataGridViewComboBoxColumn5.Name = "DataGridViewComboBoxColumn5"
        Me.DataGridViewComboBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewComboBoxColumn5.Width = 160
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "DC Duty Cycle "
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "DC Total Oper Time"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 150
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(78, 207)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 14)
        Me.Label11.TabIndex = 89
        Me.Label11.Text = "%"
        '
        'txtButtonMode6
        '
        Me.txtButtonMode6.Location = New System.Drawing.Point(12, 204)
        Me.txtButtonMode6.MaxLength = 2
        Me.txtButtonMode6.Name = "txtButtonMode6"
        Me.txtButtonMode6.Size = New System.Drawing.Size(64, 20)
        Me.txtButtonMode6.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.txtButtonMode6, "20 ~ 80")
        '
        'lblButtonMode6
        '
        Me.lblButtonMode6.AutoSize = True
        Me.lblButtonMode6.Location = New System.Drawing.Point(10, 186)
        Me.lblButtonMode6.Name = "lblButtonMode6"
        Me.lblButtonMode6.Size = New System.Drawing.Size(121, 14)
        Me.lblButtonMode6.TabIndex = 87
        Me.lblButtonMode6.Text = "Button Mode Plus Wave"
        '
        'grpTableMode6
        '
        Me.grpTableMode6.Controls.Add(Me.optRepeat6)
        Me.grpTableMode6.Controls.Add(Me.optSingle6)
        Me.grpTableMode6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTableMode6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTableMode6.Location = New System.Drawing.Point(10, 96)
        Me.grpTableMode6.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTableMode6.Name = "grpTableMode6"
        Me.grpTableMode6.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTableMode6.Size = New System.Drawing.Size(165, 74)
        Me.grpTableMode6.TabIndex = 86
        Me.grpTableMode6.TabStop = False
        Me.grpTableMode6.Text = "  Table Mode Repeat "
        '
        'optRepeat6
        '
        Me.optRepeat6.AutoSize = True
        Me.optRepeat6.Location = New System.Drawing.Point(20, 45)
        Me.optRepeat6.Name = "optRepeat6"
        Me.optRepeat6.Size = New System.Drawing.Size(65, 19)
        Me.optRepeat6.TabIndex = 3
        Me.optRepeat6.Text = "Repeat"
        Me.optRepeat6.UseVisualStyleBackColor = True
        '
        'optSingle6
        '
        Me.optSingle6.AutoSize = True
        Me.optSingle6.Checked = True
        Me.optSingle6.Location = New System.Drawing.Point(20, 22)
        Me.optSingle6.Name = "optSingle6"
        Me.optSingle6.Size = New System.Drawing.Size(60, 19)
        Me.optSingle6.TabIndex = 2
        Me.optSingle6.TabStop = True
        Me.optSingle6.Text = "Single"
        Me.optSingle6.UseVisualStyleBackColor = True
        '
        'grpControlMode6
        '
        Me.grpControlMode6.Controls.Add(Me.optTableMode6)
        Me.grpControlMode6.Controls.Add(Me.optButtonMode6)
        Me.grpControlMode6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpControlMode6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpControlMode6.Location = New System.Drawing.Point(10, 10)
        Me.grpControlMode6.Margin = New System.Windows.Forms.Padding(2)
        Me.grpControlMode6.Name = "grpControlMode6"
        Me.grpControlMode6.Padding = New System.Windows.Forms.Padding(2)
        Me.grpControlMode6.Size = New System.Drawing.Size(165, 74)
        Me.grpControlMode6.TabIndex = 85
        Me.grpControlMode6.TabStop = False
        Me.grpControlMode6.Text = " Control Mode "
        '
        'optTableMode6
        '
        Me.optTableMode6.AutoSize = True
        Me.optTableMode6.Location = New System.Drawing.Point(20, 45)
        Me.optTableMode6.Name = "optTableMode6"
        Me.optTableMode6.Size = New System.Drawing.Size(88, 19)
        Me.optTableMode6.TabIndex = 1
        Me.optTableMode6.Text = "Table Mode"
        Me.optTableMode6.UseVisualStyleBackColor = True
        '
        'optButtonMode6
        '
        Me.optButtonMode6.AutoSize = True
        Me.optButtonMode6.Checked = True
        Me.optButtonMode6.Location = New System.Drawing.Point(20, 22)
        Me.optButtonMode6.Name = "optButtonMode6"
        Me.optButtonMode6.Size = New System.Drawing.Size(93, 19)
        Me.optButtonMode6.TabIndex = 0
        Me.optButtonMode6.TabStop = True
        Me.optButtonMode6.Text = "Button Mode"
        Me.optButtonMode6.UseVisualStyleBackColor = True
        '
        'cmdUpdateCh6
        '
        Me.cmdUpdateCh6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCh6.Location = New System.Drawing.Point(101, 360)
        Me.cmdUpdateCh6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCh6.Name = "cmdUpdateCh6"
        Me.cmdUpdateCh6.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCh6.TabIndex = 84
        Me.cmdUpdateCh6.Text = "Update"
        Me.cmdUpdateCh6.UseVisualStyleBackColor = True
        '
        'cmdRestoreCh6
        '
        Me.cmdRestoreCh6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCh6.Location = New System.Drawing.Point(20, 360)
        Me.cmdRestoreCh6.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCh6.Name = "cmdRestoreCh6"
        Me.cmdRestoreCh6.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCh6.TabIndex = 83
        Me.cmdRestoreCh6.Text = "Restore"
        Me.cmdRestoreCh6.UseVisualStyleBackColor = True
        '
        'frmMotorSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 621)
        Me.Controls.Add(Me.SSTabMain)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMotorSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Motor Settings"
        Me.SSTabMain.ResumeLayout(False)
        Me.TabStepC1.ResumeLayout(False)
        Me.TabStepC1.PerformLayout()
        Me.grpTableMode1.ResumeLayout(False)
        Me.grpTableMode1.PerformLayout()
        Me.grpControlMode1.ResumeLayout(False)
        Me.grpControlMode1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabStepC2.ResumeLayout(False)
        Me.TabStepC2.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTableMode2.ResumeLayout(False)
        Me.grpTableMode2.PerformLayout()
        Me.grpControlMode2.ResumeLayout(False)
        Me.grpControlMode2.PerformLayout()
        Me.TabDCC1.ResumeLayout(False)
        Me.TabDCC1.PerformLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTableMode3.ResumeLayout(False)
        Me.grpTableMode3.PerformLayout()
        Me.grpControlMode3.ResumeLayout(False)
        Me.grpControlMode3.PerformLayout()
        Me.TabDCC2.ResumeLayout(False)
        Me.TabDCC2.PerformLayout()
        CType(Me.Grid4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTableMode4.ResumeLayout(False)
        Me.grpTableMode4.PerformLayout()
        Me.grpControlMode4.ResumeLayout(False)
        Me.grpControlMode4.PerformLayout()
        Me.TabDCC3.ResumeLayout(False)
        Me.TabDCC3.PerformLayout()
        CType(Me.Grid5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTableMode5.ResumeLayout(False)
        Me.grpTableMode5.PerformLayout()
        Me.grpControlMode5.ResumeLayout(False)
        Me.grpControlMode5.PerformLayout()
        Me.TabDCC4.ResumeLayout(False)
        Me.TabDCC4.PerformLayout()
        CType(Me.Grid6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTableMode6.ResumeLayout(False)
        Me.grpTableMode6.PerformLayout()
        Me.grpControlMode6.ResumeLayout(False)
        Me.grpControlMode6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
