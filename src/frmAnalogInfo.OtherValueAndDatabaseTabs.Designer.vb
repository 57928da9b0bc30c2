Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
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
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 45
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn12.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 50
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn13.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 45
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn14.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn15.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 45
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn16.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 50
        '
        'TabOtherValue
        '
        Me.TabOtherValue.BackColor = System.Drawing.SystemColors.Control
        Me.TabOtherValue.Controls.Add(Me.lblPrompt2)
        Me.TabOtherValue.Controls.Add(Me.lblAIRange)
        Me.TabOtherValue.Controls.Add(Me.lblRange64)
        Me.TabOtherValue.Controls.Add(Me.lblRange32)
        Me.TabOtherValue.Controls.Add(Me.lblRange)
        Me.TabOtherValue.Controls.Add(Me.lblAILevel)
        Me.TabOtherValue.Controls.Add(Me.DataGridView4)
        Me.TabOtherValue.Controls.Add(Me.lblInput64)
        Me.TabOtherValue.Controls.Add(Me.DataGridView3)
        Me.TabOtherValue.Controls.Add(Me.lblInput32)
        Me.TabOtherValue.Controls.Add(Me.DataGridView2)
        Me.TabOtherValue.Controls.Add(Me.lblInput)
        Me.TabOtherValue.Controls.Add(Me.DataGridView1)
        Me.TabOtherValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabOtherValue.Location = New System.Drawing.Point(4, 24)
        Me.TabOtherValue.Name = "TabOtherValue"
        Me.TabOtherValue.Size = New System.Drawing.Size(908, 592)
        Me.TabOtherValue.TabIndex = 3
        Me.TabOtherValue.Text = "Other Values"
        '
        'lblPrompt2
        '
        Me.lblPrompt2.AutoSize = True
        Me.lblPrompt2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPrompt2.ForeColor = System.Drawing.Color.Blue
        Me.lblPrompt2.Location = New System.Drawing.Point(15, 16)
        Me.lblPrompt2.Name = "lblPrompt2"
        Me.lblPrompt2.Size = New System.Drawing.Size(212, 15)
        Me.lblPrompt2.TabIndex = 16
        Me.lblPrompt2.Text = "Double clicking a cell to change value"
        '
        'lblAIRange
        '
        Me.lblAIRange.AutoSize = True
        Me.lblAIRange.Location = New System.Drawing.Point(859, 72)
        Me.lblAIRange.Name = "lblAIRange"
        Me.lblAIRange.Size = New System.Drawing.Size(55, 15)
        Me.lblAIRange.TabIndex = 15
        Me.lblAIRange.Text = "0 ~ 1000"
        '
        'lblRange64
        '
        Me.lblRange64.AutoSize = True
        Me.lblRange64.Location = New System.Drawing.Point(546, 72)
        Me.lblRange64.Name = "lblRange64"
        Me.lblRange64.Size = New System.Drawing.Size(167, 15)
        Me.lblRange64.TabIndex = 14
        Me.lblRange64.Text = "0 ~ 18446744073709551615"
        '
        'lblRange32
        '
        Me.lblRange32.AutoSize = True
        Me.lblRange32.Location = New System.Drawing.Point(309, 72)
        Me.lblRange32.Name = "lblRange32"
        Me.lblRange32.Size = New System.Drawing.Size(97, 15)
        Me.lblRange32.TabIndex = 13
        Me.lblRange32.Text = "0 ~ 4294967295"
        '
        'lblRange
        '
        Me.lblRange.AutoSize = True
        Me.lblRange.Location = New System.Drawing.Point(82, 72)
        Me.lblRange.Name = "lblRange"
        Me.lblRange.Size = New System.Drawing.Size(62, 15)
        Me.lblRange.TabIndex = 12
        Me.lblRange.Text = "0 ~ 65535"
        '
        'lblAILevel
        '
        Me.lblAILevel.AutoSize = True
        Me.lblAILevel.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAILevel.Location = New System.Drawing.Point(779, 50)
        Me.lblAILevel.Name = "lblAILevel"
        Me.lblAILevel.Size = New System.Drawing.Size(217, 15)
        Me.lblAILevel.TabIndex = 11
        Me.lblAILevel.Text = "Analog input hi-lo level value"
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AllowUserToDeleteRows = False
        Me.DataGridView4.AllowUserToResizeRows = False
        Me.DataGridView4.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView4.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24})
        Me.DataGridView4.Location = New System.Drawing.Point(839, 95)
        Me.DataGridView4.MultiSelect = False
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.ReadOnly = True
        Me.DataGridView4.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView4.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView4.RowTemplate.Height = 20
        Me.DataGridView4.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView4.Size = New System.Drawing.Size(97, 255)
        Me.DataGridView4.TabIndex = 10
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn23.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 45
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn24.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 50
        '
        'lblInput64
        '
        Me.lblInput64.AutoSize = True
        Me.lblInput64.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput64.Location = New System.Drawing.Point(507, 50)
        Me.lblInput64.Name = "lblInput64"
        Me.lblInput64.Size = New System.Drawing.Size(245, 15)
        Me.lblInput64.TabIndex = 9
        Me.lblInput64.Text = "64-bit DI input signal count value"
        '
        'DataGridView3
        '
        Me.DataGridView3.AllowUserToAddRows = False
        Me.DataGridView3.AllowUserToDeleteRows = False
        Me.DataGridView3.AllowUserToResizeRows = False
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.DataGridView3.Location = New System.Drawing.Point(530, 95)
        Me.DataGridView3.MultiSelect = False
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.ReadOnly = True
        Me.DataGridView3.RowHeadersVisible = False
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView3.RowTemplate.Height = 20
        Me.DataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView3.Size = New System.Drawing.Size(207, 255)
        Me.DataGridView3.TabIndex = 8
        '
        'lblInput32
        '
        Me.lblInput32.AutoSize = True
        Me.lblInput32.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput32.Location = New System.Drawing.Point(236, 50)
        Me.lblInput32.Name = "lblInput32"
        Me.lblInput32.Size = New System.Drawing.Size(245, 15)
        Me.lblInput32.TabIndex = 7
        Me.lblInput32.Text = "32-bit DI input signal count value"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20})
        Me.DataGridView2.Location = New System.Drawing.Point(285, 95)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridView2.RowTemplate.Height = 20
        Me.DataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView2.Size = New System.Drawing.Size(145, 255)
        Me.DataGridView2.TabIndex = 6
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn19.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 45
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn20.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 98
        '
        'lblInput
        '
        Me.lblInput.AutoSize = True
        Me.lblInput.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInput.Location = New System.Drawing.Point(15, 50)
        Me.lblInput.Name = "lblInput"
        Me.lblInput.Size = New System.Drawing.Size(196, 15)
        Me.lblInput.TabIndex = 5
        Me.lblInput.Text = "DI input signal count value"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18})
        Me.DataGridView1.Location = New System.Drawing.Point(62, 95)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridView1.RowTemplate.Height = 20
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView1.Size = New System.Drawing.Size(103, 255)
        Me.DataGridView1.TabIndex = 4
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn17.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 45
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn18.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 56
        '
        'TabDatabase
        '
        Me.TabDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.TabDatabase.Controls.Add(Me.GroupBox15)
        Me.TabDatabase.Controls.Add(Me.cmdOpenDB)
        Me.TabDatabase.Controls.Add(Me.grpInterval)
        Me.TabDatabase.Controls.Add(Me.GroupBox9)
        Me.TabDatabase.Controls.Add(Me.GroupBox6)
        Me.TabDatabase.Controls.Add(Me.GridDatabase)
        Me.TabDatabase.Controls.Add(Me.GroupBox7)
        Me.TabDatabase.Controls.Add(Me.GroupBox8)
        Me.TabDatabase.Controls.Add(Me.GroupBox5)
        Me.TabDatabase.Controls.Add(Me.GroupBox4)
        Me.TabDatabase.Controls.Add(Me.GroupBox3)
        Me.TabDatabase.Controls.Add(Me.GroupBox2)
        Me.TabDatabase.Controls.Add(Me.GroupBox1)
        Me.TabDatabase.Controls.Add(Me.cmdDBStop)
        Me.TabDatabase.Controls.Add(Me.cmdDBWrite)
        Me.TabDatabase.Controls.Add(Me.lblRecords)
        Me.TabDatabase.Controls.Add(Me.cmdExcel)
        Me.TabDatabase.Controls.Add(Me.cmdDelete)
        Me.TabDatabase.Controls.Add(Me.cmdQuery)
        Me.TabDatabase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabDatabase.Location = New System.Drawing.Point(4, 22)
        Me.TabDatabase.Name = "TabDatabase"
        Me.TabDatabase.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatabase.Size = New System.Drawing.Size(1110, 634)
        Me.TabDatabase.TabIndex = 0
        Me.TabDatabase.Text = "Database"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.cboDBModule)
        Me.GroupBox15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(672, 58)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox15.TabIndex = 196
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = " Module "
        '
        'cboDBModule
        '
        Me.cboDBModule.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBModule.FormattingEnabled = True
        Me.cboDBModule.Items.AddRange(New Object() {"*", "1010", "1011"})
        Me.cboDBModule.Location = New System.Drawing.Point(6, 17)
        Me.cboDBModule.Name = "cboDBModule"
        Me.cboDBModule.Size = New System.Drawing.Size(60, 23)
        Me.cboDBModule.TabIndex = 10
        Me.cboDBModule.Text = "*"
        '
        'grpInterval
        '
        Me.grpInterval.Controls.Add(Me.txtInterval)
        Me.grpInterval.Controls.Add(Me.cboInterval)
        Me.grpInterval.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInterval.Location = New System.Drawing.Point(79, 8)
        Me.grpInterval.Name = "grpInterval"
        Me.grpInterval.Size = New System.Drawing.Size(95, 46)
        Me.grpInterval.TabIndex = 114
        Me.grpInterval.TabStop = False
        Me.grpInterval.Text = " Interval "
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(6, 18)
        Me.txtInterval.MaxLength = 3
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(30, 21)
        Me.txtInterval.TabIndex = 98
        Me.txtInterval.Text = "5"
        Me.txtInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboInterval
        '
        Me.cboInterval.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboInterval.FormattingEnabled = True
        Me.cboInterval.Items.AddRange(New Object() {"sec", "min"})
        Me.cboInterval.Location = New System.Drawing.Point(38, 17)
        Me.cboInterval.Name = "cboInterval"
        Me.cboInterval.Size = New System.Drawing.Size(50, 23)
        Me.cboInterval.TabIndex = 9
        Me.cboInterval.Text = "sec"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cboDBFirmware)
        Me.GroupBox9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(513, 58)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox9.TabIndex = 109
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = " Firmware "
        '
        'cboDBFirmware
        '
        Me.cboDBFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBFirmware.FormattingEnabled = True
        Me.cboDBFirmware.Location = New System.Drawing.Point(6, 17)
        Me.cboDBFirmware.Name = "cboDBFirmware"
        Me.cboDBFirmware.Size = New System.Drawing.Size(65, 23)
        Me.cboDBFirmware.TabIndex = 10
        Me.cboDBFirmware.Text = "*"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cboDBSNum)
        Me.GroupBox6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(278, 58)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(230, 46)
        Me.GroupBox6.TabIndex = 108
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = " Serial Number "
        '
        'cboDBSNum
        '
        Me.cboDBSNum.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBSNum.FormattingEnabled = True
        Me.cboDBSNum.Location = New System.Drawing.Point(6, 17)
        Me.cboDBSNum.Name = "cboDBSNum"
        Me.cboDBSNum.Size = New System.Drawing.Size(218, 23)
        Me.cboDBSNum.TabIndex = 10
        Me.cboDBSNum.Text = "*"
        '
        'GridDatabase
        '
        Me.GridDatabase.AllowUserToAddRows = False
        Me.GridDatabase.AllowUserToDeleteRows = False
        Me.GridDatabase.AllowUserToResizeColumns = False
        Me.GridDatabase.AllowUserToResizeRows = False
        Me.GridDatabase.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GridDatabase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDatabase.Location = New System.Drawing.Point(6, 111)
        Me.GridDatabase.Name = "GridDatabase"
        Me.GridDatabase.RowHeadersVisible = False
        Me.GridDatabase.RowTemplate.Height = 20
        Me.GridDatabase.RowTemplate.ReadOnly = True
        Me.GridDatabase.Size = New System.Drawing.Size(1094, 345)
        Me.GridDatabase.TabIndex = 107
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cboDBProtocol)
        Me.GroupBox7.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(989, 58)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(73, 46)
        Me.GroupBox7.TabIndex = 106
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = " Protocol "
        '
        'cboDBProtocol
        '
        Me.cboDBProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBProtocol.FormattingEnabled = True
        Me.cboDBProtocol.Items.AddRange(New Object() {"*", "RTU", "ASCII"})
        Me.cboDBProtocol.Location = New System.Drawing.Point(6, 17)
        Me.cboDBProtocol.Name = "cboDBProtocol"
        Me.cboDBProtocol.Size = New System.Drawing.Size(61, 23)
        Me.cboDBProtocol.TabIndex = 10
        Me.cboDBProtocol.Text = "*"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.cboDBSettings)
        Me.GroupBox8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(870, 58)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(114, 46)
        Me.GroupBox8.TabIndex = 105
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = " Settings "
        '
        'cboDBSettings
        '
        Me.cboDBSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBSettings.FormattingEnabled = True
        Me.cboDBSettings.Items.AddRange(New Object() {"*", "Others"})
        Me.cboDBSettings.Location = New System.Drawing.Point(6, 17)
        Me.cboDBSettings.Name = "cboDBSettings"
        Me.cboDBSettings.Size = New System.Drawing.Size(102, 23)
        Me.cboDBSettings.TabIndex = 10
        Me.cboDBSettings.Text = "*"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cboDBStatus)
        Me.GroupBox5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(749, 58)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(116, 46)
        Me.GroupBox5.TabIndex = 104
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " Status "
        '
        'cboDBStatus
        '
        Me.cboDBStatus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBStatus.FormattingEnabled = True
        Me.cboDBStatus.Items.AddRange(New Object() {"*", "Polling", "Disconnected"})
        Me.cboDBStatus.Location = New System.Drawing.Point(6, 17)
        Me.cboDBStatus.Name = "cboDBStatus"
        Me.cboDBStatus.Size = New System.Drawing.Size(104, 23)
        Me.cboDBStatus.TabIndex = 10
        Me.cboDBStatus.Text = "*"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboDBID)
        Me.GroupBox4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(595, 58)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox4.TabIndex = 103
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ID"
        '
        'cboDBID
        '
        Me.cboDBID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBID.FormattingEnabled = True
        Me.cboDBID.Location = New System.Drawing.Point(6, 17)
        Me.cboDBID.Name = "cboDBID"
        Me.cboDBID.Size = New System.Drawing.Size(60, 23)
        Me.cboDBID.TabIndex = 10
        Me.cboDBID.Text = "*"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cboDBCOM)
        Me.GroupBox3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(907, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(77, 46)
        Me.GroupBox3.TabIndex = 102
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " COM "
        '
        'cboDBCOM
        '
        Me.cboDBCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBCOM.FormattingEnabled = True
        Me.cboDBCOM.Location = New System.Drawing.Point(6, 17)
        Me.cboDBCOM.Name = "cboDBCOM"
        Me.cboDBCOM.Size = New System.Drawing.Size(65, 23)
        Me.cboDBCOM.TabIndex = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboDBDayTo)
        Me.GroupBox2.Controls.Add(Me.cboDBMonthTo)
        Me.GroupBox2.Controls.Add(Me.cboDBYearTo)
        Me.GroupBox2.Controls.Add(Me.cboDBMinTo)
        Me.GroupBox2.Controls.Add(Me.cboDBHourTo)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(592, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox2.TabIndex = 101
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " To (yyyy-mm-dd) + (hh-mm) "
        '
        'cboDBDayTo
        '
        Me.cboDBDayTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBDayTo.FormattingEnabled = True
        Me.cboDBDayTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDBDayTo.Location = New System.Drawing.Point(126, 17)
        Me.cboDBDayTo.Name = "cboDBDayTo"
        Me.cboDBDayTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBDayTo.TabIndex = 16
        '
        'cboDBMonthTo
        '
        Me.cboDBMonthTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMonthTo.FormattingEnabled = True
        Me.cboDBMonthTo.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboDBMonthTo.Location = New System.Drawing.Point(71, 17)
        Me.cboDBMonthTo.Name = "cboDBMonthTo"
        Me.cboDBMonthTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMonthTo.TabIndex = 15
        '
        'cboDBYearTo
        '
        Me.cboDBYearTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBYearTo.FormattingEnabled = True
        Me.cboDBYearTo.Location = New System.Drawing.Point(6, 17)
        Me.cboDBYearTo.Name = "cboDBYearTo"
        Me.cboDBYearTo.Size = New System.Drawing.Size(61, 23)
        Me.cboDBYearTo.TabIndex = 14
        '
        'cboDBMinTo
        '
        Me.cboDBMinTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMinTo.FormattingEnabled = True
        Me.cboDBMinTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboDBMinTo.Location = New System.Drawing.Point(252, 17)
        Me.cboDBMinTo.Name = "cboDBMinTo"
        Me.cboDBMinTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMinTo.TabIndex = 13
        '
        'cboDBHourTo
        '
        Me.cboDBHourTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBHourTo.FormattingEnabled = True
        Me.cboDBHourTo.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboDBHourTo.Location = New System.Drawing.Point(197, 17)
        Me.cboDBHourTo.Name = "cboDBHourTo"
        Me.cboDBHourTo.Size = New System.Drawing.Size(51, 23)
        Me.cboDBHourTo.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(180, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "~"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboDBMinFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBHourFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBDayFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBMonthFrom)
        Me.GroupBox1.Controls.Add(Me.cboDBYearFrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(278, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 46)
        Me.GroupBox1.TabIndex = 100
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " From (yyyy-mm-dd) + (hh-mm) "
        '
        'cboDBMinFrom
        '
        Me.cboDBMinFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMinFrom.FormattingEnabled = True
        Me.cboDBMinFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboDBMinFrom.Location = New System.Drawing.Point(252, 17)
        Me.cboDBMinFrom.Name = "cboDBMinFrom"
        Me.cboDBMinFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMinFrom.TabIndex = 13
        '
        'cboDBHourFrom
        '
        Me.cboDBHourFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBHourFrom.FormattingEnabled = True
        Me.cboDBHourFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23"})
        Me.cboDBHourFrom.Location = New System.Drawing.Point(197, 17)
        Me.cboDBHourFrom.Name = "cboDBHourFrom"
        Me.cboDBHourFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBHourFrom.TabIndex = 12
        '
        'cboDBDayFrom
        '
        Me.cboDBDayFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBDayFrom.FormattingEnabled = True
        Me.cboDBDayFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDBDayFrom.Location = New System.Drawing.Point(126, 17)
        Me.cboDBDayFrom.Name = "cboDBDayFrom"
        Me.cboDBDayFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBDayFrom.TabIndex = 9
        '
        'cboDBMonthFrom
        '
        Me.cboDBMonthFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBMonthFrom.FormattingEnabled = True
        Me.cboDBMonthFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboDBMonthFrom.Location = New System.Drawing.Point(71, 17)
        Me.cboDBMonthFrom.Name = "cboDBMonthFrom"
        Me.cboDBMonthFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDBMonthFrom.TabIndex = 8
        '
        'cboDBYearFrom
        '
        Me.cboDBYearFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDBYearFrom.FormattingEnabled = True
        Me.cboDBYearFrom.Location = New System.Drawing.Point(6, 17)
        Me.cboDBYearFrom.Name = "cboDBYearFrom"
        Me.cboDBYearFrom.Size = New System.Drawing.Size(61, 23)
        Me.cboDBYearFrom.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(180, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(14, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "~"
        '
        'lblRecords
        '
        Me.lblRecords.AutoSize = True
        Me.lblRecords.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecords.ForeColor = System.Drawing.Color.Blue
        Me.lblRecords.Location = New System.Drawing.Point(150, 74)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(78, 14)
        Me.lblRecords.TabIndex = 94
        Me.lblRecords.Text = "Records : 0 / 0"
        Me.lblRecords.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabHistTrend
        '
        Me.TabHistTrend.BackColor = System.Drawing.SystemColors.Control
        Me.TabHistTrend.Controls.Add(Me.GroupBox16)
        Me.TabHistTrend.Controls.Add(Me.PictureBox1)
        Me.TabHistTrend.Controls.Add(Me.AxChartSpace1)
        Me.TabHistTrend.Controls.Add(Me.GroupBox14)
        Me.TabHistTrend.Controls.Add(Me.GroupBox11)
        Me.TabHistTrend.Controls.Add(Me.GroupBox12)
        Me.TabHistTrend.Controls.Add(Me.GroupBox13)
        Me.TabHistTrend.Controls.Add(Me.GroupBox10)
        Me.TabHistTrend.Controls.Add(Me.GroupBox23)
        Me.TabHistTrend.Controls.Add(Me.GroupBox22)
        Me.TabHistTrend.Controls.Add(Me.GroupBox17)
        Me.TabHistTrend.Controls.Add(Me.GroupBox18)
        Me.TabHistTrend.Controls.Add(Me.GroupBox19)
        Me.TabHistTrend.Controls.Add(Me.GroupBox20)
        Me.TabHistTrend.Controls.Add(Me.GroupBox21)
        Me.TabHistTrend.Location = New System.Drawing.Point(4, 22)
        Me.TabHistTrend.Name = "TabHistTrend"
        Me.TabHistTrend.Size = New System.Drawing.Size(1110, 634)
        Me.TabHistTrend.TabIndex = 2
        Me.TabHistTrend.Text = "Historical Trends"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.cboModule)
        Me.GroupBox16.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(400, 62)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox16.TabIndex = 197
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = " Module "
        '
        'cboModule
        '
        Me.cboModule.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboModule.FormattingEnabled = True
        Me.cboModule.Items.AddRange(New Object() {"*", "1010", "1011"})
        Me.cboModule.Location = New System.Drawing.Point(6, 17)
        Me.cboModule.Name = "cboModule"
        Me.cboModule.Size = New System.Drawing.Size(60, 23)
        Me.cboModule.TabIndex = 10
        Me.cboModule.Text = "*"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox1.Location = New System.Drawing.Point(76, 243)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(221, 137)
        Me.PictureBox1.TabIndex = 113
        Me.PictureBox1.TabStop = False
        '
        'AxChartSpace1
        '
        Me.AxChartSpace1.DataSource = Nothing
        Me.AxChartSpace1.Enabled = True
        Me.AxChartSpace1.Location = New System.Drawing.Point(15, 200)
        Me.AxChartSpace1.Name = "AxChartSpace1"
        Me.AxChartSpace1.OcxState = CType(resources.GetObject("AxChartSpace1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartSpace1.Size = New System.Drawing.Size(920, 384)
        Me.AxChartSpace1.TabIndex = 120
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.cboFirmware)
        Me.GroupBox14.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(243, 62)
        Me.GroupBox14.Name = "GroupBox14"
    End Sub

End Class
