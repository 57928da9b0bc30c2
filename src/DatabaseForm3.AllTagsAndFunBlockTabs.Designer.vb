Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblAllTagsDFlagRM.Text = "Digital Flag (RM)"
        Me.lblAllTagsDFlagRM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GridTagDFlagRM.AllowUserToAddRows = False
        Me.GridTagDFlagRM.AllowUserToDeleteRows = False
        Me.GridTagDFlagRM.AllowUserToResizeColumns = False
        Me.GridTagDFlagRM.AllowUserToResizeRows = False
        Me.GridTagDFlagRM.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDFlagRM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle89
        Me.GridTagDFlagRM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDFlagRM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27, Me.DataGridViewTextBoxColumn28})
        Me.GridTagDFlagRM.Location = New System.Drawing.Point(976, 74)
        Me.GridTagDFlagRM.MultiSelect = False
        Me.GridTagDFlagRM.Name = "GridTagDFlagRM"
        Me.GridTagDFlagRM.ReadOnly = True
        Me.GridTagDFlagRM.RowHeadersVisible = False
        Me.GridTagDFlagRM.RowTemplate.Height = 20
        Me.GridTagDFlagRM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDFlagRM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDFlagRM.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDFlagRM.TabIndex = 206
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.HeaderText = "Tag"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        Me.DataGridViewTextBoxColumn25.ReadOnly = True
        Me.DataGridViewTextBoxColumn25.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn25.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn25.Width = 50
        '
        'DataGridViewTextBoxColumn26
        '
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn26.DefaultCellStyle = DataGridViewCellStyle81
        Me.DataGridViewTextBoxColumn26.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        Me.DataGridViewTextBoxColumn26.ReadOnly = True
        Me.DataGridViewTextBoxColumn26.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn26.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn26.Width = 41
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.HeaderText = "Alias"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn27.Width = 235
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        Me.DataGridViewTextBoxColumn28.Width = 50
        '
        'lblAllTagsAFlag
        '
        Me.lblAllTagsAFlag.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAFlag.Location = New System.Drawing.Point(654, 300)
        Me.lblAllTagsAFlag.Name = "lblAllTagsAFlag"
        Me.lblAllTagsAFlag.Size = New System.Drawing.Size(72, 15)
        Me.lblAllTagsAFlag.TabIndex = 205
        Me.lblAllTagsAFlag.Text = "Analog Flag"
        Me.lblAllTagsAFlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsAQ
        '
        Me.lblAllTagsAQ.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAQ.Location = New System.Drawing.Point(332, 300)
        Me.lblAllTagsAQ.Name = "lblAllTagsAQ"
        Me.lblAllTagsAQ.Size = New System.Drawing.Size(84, 15)
        Me.lblAllTagsAQ.TabIndex = 204
        Me.lblAllTagsAQ.Text = "Analog Output"
        Me.lblAllTagsAQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsAI
        '
        Me.lblAllTagsAI.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsAI.Location = New System.Drawing.Point(10, 300)
        Me.lblAllTagsAI.Name = "lblAllTagsAI"
        Me.lblAllTagsAI.Size = New System.Drawing.Size(75, 15)
        Me.lblAllTagsAI.TabIndex = 203
        Me.lblAllTagsAI.Text = "Analog Input"
        Me.lblAllTagsAI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridTagAFlag
        '
        Me.GridTagAFlag.AllowUserToAddRows = False
        Me.GridTagAFlag.AllowUserToDeleteRows = False
        Me.GridTagAFlag.AllowUserToResizeColumns = False
        Me.GridTagAFlag.AllowUserToResizeRows = False
        Me.GridTagAFlag.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.GridTagAFlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAFlag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAFlag, Me.ValueAFlag, Me.AliasAFlag, Me.IndexAFlag})
        Me.GridTagAFlag.Location = New System.Drawing.Point(654, 320)
        Me.GridTagAFlag.MultiSelect = False
        Me.GridTagAFlag.Name = "GridTagAFlag"
        Me.GridTagAFlag.ReadOnly = True
        Me.GridTagAFlag.RowHeadersVisible = False
        Me.GridTagAFlag.RowTemplate.Height = 20
        Me.GridTagAFlag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAFlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAFlag.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAFlag.TabIndex = 202
        '
        'TagAFlag
        '
        Me.TagAFlag.HeaderText = "Tag"
        Me.TagAFlag.Name = "TagAFlag"
        Me.TagAFlag.ReadOnly = True
        Me.TagAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAFlag.Width = 50
        '
        'ValueAFlag
        '
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAFlag.DefaultCellStyle = DataGridViewCellStyle83
        Me.ValueAFlag.HeaderText = "Value"
        Me.ValueAFlag.Name = "ValueAFlag"
        Me.ValueAFlag.ReadOnly = True
        Me.ValueAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAFlag.Width = 45
        '
        'AliasAFlag
        '
        Me.AliasAFlag.HeaderText = "Alias"
        Me.AliasAFlag.Name = "AliasAFlag"
        Me.AliasAFlag.ReadOnly = True
        Me.AliasAFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAFlag.Width = 230
        '
        'IndexAFlag
        '
        Me.IndexAFlag.HeaderText = "Index"
        Me.IndexAFlag.Name = "IndexAFlag"
        Me.IndexAFlag.ReadOnly = True
        Me.IndexAFlag.Width = 50
        '
        'GridTagAQ
        '
        Me.GridTagAQ.AllowUserToAddRows = False
        Me.GridTagAQ.AllowUserToDeleteRows = False
        Me.GridTagAQ.AllowUserToResizeColumns = False
        Me.GridTagAQ.AllowUserToResizeRows = False
        Me.GridTagAQ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle84.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle84
        Me.GridTagAQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAQ, Me.ValueAQ, Me.AliasAQ, Me.IndexAQ})
        Me.GridTagAQ.Location = New System.Drawing.Point(332, 320)
        Me.GridTagAQ.MultiSelect = False
        Me.GridTagAQ.Name = "GridTagAQ"
        Me.GridTagAQ.ReadOnly = True
        Me.GridTagAQ.RowHeadersVisible = False
        Me.GridTagAQ.RowTemplate.Height = 20
        Me.GridTagAQ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAQ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAQ.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAQ.TabIndex = 201
        '
        'TagAQ
        '
        Me.TagAQ.HeaderText = "Tag"
        Me.TagAQ.Name = "TagAQ"
        Me.TagAQ.ReadOnly = True
        Me.TagAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAQ.Width = 50
        '
        'ValueAQ
        '
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAQ.DefaultCellStyle = DataGridViewCellStyle85
        Me.ValueAQ.HeaderText = "Value"
        Me.ValueAQ.Name = "ValueAQ"
        Me.ValueAQ.ReadOnly = True
        Me.ValueAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAQ.Width = 45
        '
        'AliasAQ
        '
        Me.AliasAQ.HeaderText = "Alias"
        Me.AliasAQ.Name = "AliasAQ"
        Me.AliasAQ.ReadOnly = True
        Me.AliasAQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAQ.Width = 230
        '
        'IndexAQ
        '
        Me.IndexAQ.HeaderText = "Index"
        Me.IndexAQ.Name = "IndexAQ"
        Me.IndexAQ.ReadOnly = True
        Me.IndexAQ.Width = 50
        '
        'lblAllTagsDFlag
        '
        Me.lblAllTagsDFlag.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDFlag.Location = New System.Drawing.Point(654, 53)
        Me.lblAllTagsDFlag.Name = "lblAllTagsDFlag"
        Me.lblAllTagsDFlag.Size = New System.Drawing.Size(69, 15)
        Me.lblAllTagsDFlag.TabIndex = 200
        Me.lblAllTagsDFlag.Text = "Digital Flag"
        Me.lblAllTagsDFlag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsDQ
        '
        Me.lblAllTagsDQ.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDQ.Location = New System.Drawing.Point(332, 53)
        Me.lblAllTagsDQ.Name = "lblAllTagsDQ"
        Me.lblAllTagsDQ.Size = New System.Drawing.Size(81, 15)
        Me.lblAllTagsDQ.TabIndex = 199
        Me.lblAllTagsDQ.Text = "Digital Output"
        Me.lblAllTagsDQ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAllTagsDI
        '
        Me.lblAllTagsDI.ForeColor = System.Drawing.Color.Black
        Me.lblAllTagsDI.Location = New System.Drawing.Point(10, 53)
        Me.lblAllTagsDI.Name = "lblAllTagsDI"
        Me.lblAllTagsDI.Size = New System.Drawing.Size(72, 15)
        Me.lblAllTagsDI.TabIndex = 198
        Me.lblAllTagsDI.Text = "Digital Input"
        Me.lblAllTagsDI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridTagAI
        '
        Me.GridTagAI.AllowUserToAddRows = False
        Me.GridTagAI.AllowUserToDeleteRows = False
        Me.GridTagAI.AllowUserToResizeColumns = False
        Me.GridTagAI.AllowUserToResizeRows = False
        Me.GridTagAI.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagAI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle86
        Me.GridTagAI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagAI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagAI, Me.ValueAI, Me.AliasAI, Me.IndexAI})
        Me.GridTagAI.Location = New System.Drawing.Point(10, 320)
        Me.GridTagAI.MultiSelect = False
        Me.GridTagAI.Name = "GridTagAI"
        Me.GridTagAI.ReadOnly = True
        Me.GridTagAI.RowHeadersVisible = False
        Me.GridTagAI.RowTemplate.Height = 20
        Me.GridTagAI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagAI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagAI.Size = New System.Drawing.Size(311, 198)
        Me.GridTagAI.TabIndex = 197
        '
        'TagAI
        '
        Me.TagAI.HeaderText = "Tag"
        Me.TagAI.Name = "TagAI"
        Me.TagAI.ReadOnly = True
        Me.TagAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagAI.Width = 50
        '
        'ValueAI
        '
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ValueAI.DefaultCellStyle = DataGridViewCellStyle87
        Me.ValueAI.HeaderText = "Value"
        Me.ValueAI.Name = "ValueAI"
        Me.ValueAI.ReadOnly = True
        Me.ValueAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueAI.Width = 45
        '
        'AliasAI
        '
        Me.AliasAI.HeaderText = "Alias"
        Me.AliasAI.Name = "AliasAI"
        Me.AliasAI.ReadOnly = True
        Me.AliasAI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasAI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasAI.Width = 230
        '
        'IndexAI
        '
        Me.IndexAI.HeaderText = "Index"
        Me.IndexAI.Name = "IndexAI"
        Me.IndexAI.ReadOnly = True
        Me.IndexAI.Width = 50
        '
        'GridTagDFlag
        '
        Me.GridTagDFlag.AllowUserToAddRows = False
        Me.GridTagDFlag.AllowUserToDeleteRows = False
        Me.GridTagDFlag.AllowUserToResizeColumns = False
        Me.GridTagDFlag.AllowUserToResizeRows = False
        Me.GridTagDFlag.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle88.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle88.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle88
        Me.GridTagDFlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDFlag.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagDFlag, Me.ValueDFlag, Me.AliasDFlag, Me.IndexDFlag})
        Me.GridTagDFlag.Location = New System.Drawing.Point(654, 74)
        Me.GridTagDFlag.MultiSelect = False
        Me.GridTagDFlag.Name = "GridTagDFlag"
        Me.GridTagDFlag.ReadOnly = True
        Me.GridTagDFlag.RowHeadersVisible = False
        Me.GridTagDFlag.RowTemplate.Height = 20
        Me.GridTagDFlag.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDFlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDFlag.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDFlag.TabIndex = 196
        '
        'TagDFlag
        '
        Me.TagDFlag.HeaderText = "Tag"
        Me.TagDFlag.Name = "TagDFlag"
        Me.TagDFlag.ReadOnly = True
        Me.TagDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagDFlag.Width = 50
        '
        'ValueDFlag
        '
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDFlag.DefaultCellStyle = DataGridViewCellStyle71
        Me.ValueDFlag.HeaderText = "Value"
        Me.ValueDFlag.Name = "ValueDFlag"
        Me.ValueDFlag.ReadOnly = True
        Me.ValueDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueDFlag.Width = 41
        '
        'AliasDFlag
        '
        Me.AliasDFlag.HeaderText = "Alias"
        Me.AliasDFlag.Name = "AliasDFlag"
        Me.AliasDFlag.ReadOnly = True
        Me.AliasDFlag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasDFlag.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasDFlag.Width = 235
        '
        'IndexDFlag
        '
        Me.IndexDFlag.HeaderText = "Index"
        Me.IndexDFlag.Name = "IndexDFlag"
        Me.IndexDFlag.ReadOnly = True
        Me.IndexDFlag.Width = 50
        '
        'GridTagDQ
        '
        Me.GridTagDQ.AllowUserToAddRows = False
        Me.GridTagDQ.AllowUserToDeleteRows = False
        Me.GridTagDQ.AllowUserToResizeColumns = False
        Me.GridTagDQ.AllowUserToResizeRows = False
        Me.GridTagDQ.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.GridTagDQ.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDQ.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagDQ, Me.ValueDQ, Me.AliasDQ, Me.IndexDQ})
        Me.GridTagDQ.Location = New System.Drawing.Point(332, 74)
        Me.GridTagDQ.MultiSelect = False
        Me.GridTagDQ.Name = "GridTagDQ"
        Me.GridTagDQ.ReadOnly = True
        Me.GridTagDQ.RowHeadersVisible = False
        Me.GridTagDQ.RowTemplate.Height = 20
        Me.GridTagDQ.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDQ.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDQ.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDQ.TabIndex = 195
        '
        'TagDQ
        '
        Me.TagDQ.HeaderText = "Tag"
        Me.TagDQ.Name = "TagDQ"
        Me.TagDQ.ReadOnly = True
        Me.TagDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagDQ.Width = 50
        '
        'ValueDQ
        '
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDQ.DefaultCellStyle = DataGridViewCellStyle79
        Me.ValueDQ.HeaderText = "Value"
        Me.ValueDQ.Name = "ValueDQ"
        Me.ValueDQ.ReadOnly = True
        Me.ValueDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueDQ.Width = 41
        '
        'AliasDQ
        '
        Me.AliasDQ.HeaderText = "Alias"
        Me.AliasDQ.Name = "AliasDQ"
        Me.AliasDQ.ReadOnly = True
        Me.AliasDQ.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasDQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasDQ.Width = 235
        '
        'IndexDQ
        '
        Me.IndexDQ.HeaderText = "Index"
        Me.IndexDQ.Name = "IndexDQ"
        Me.IndexDQ.ReadOnly = True
        Me.IndexDQ.Width = 50
        '
        'lblSCateAllTags
        '
        Me.lblSCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.lblSCateAllTags.Location = New System.Drawing.Point(366, 20)
        Me.lblSCateAllTags.Name = "lblSCateAllTags"
        Me.lblSCateAllTags.Size = New System.Drawing.Size(117, 15)
        Me.lblSCateAllTags.TabIndex = 194
        Me.lblSCateAllTags.Text = "Secondary Category"
        Me.lblSCateAllTags.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSCateAllTags
        '
        Me.cboSCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.cboSCateAllTags.FormattingEnabled = True
        Me.cboSCateAllTags.Location = New System.Drawing.Point(485, 16)
        Me.cboSCateAllTags.Name = "cboSCateAllTags"
        Me.cboSCateAllTags.Size = New System.Drawing.Size(230, 23)
        Me.cboSCateAllTags.TabIndex = 192
        Me.cboSCateAllTags.Tag = "ByPass"
        '
        'lblMCateAllTags
        '
        Me.lblMCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.lblMCateAllTags.Location = New System.Drawing.Point(10, 20)
        Me.lblMCateAllTags.Name = "lblMCateAllTags"
        Me.lblMCateAllTags.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateAllTags.TabIndex = 193
        Me.lblMCateAllTags.Text = "Primary Category"
        Me.lblMCateAllTags.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboMCateAllTags
        '
        Me.cboMCateAllTags.ForeColor = System.Drawing.Color.Brown
        Me.cboMCateAllTags.FormattingEnabled = True
        Me.cboMCateAllTags.Location = New System.Drawing.Point(113, 16)
        Me.cboMCateAllTags.Name = "cboMCateAllTags"
        Me.cboMCateAllTags.Size = New System.Drawing.Size(230, 23)
        Me.cboMCateAllTags.TabIndex = 191
        Me.cboMCateAllTags.Tag = "ByPass"
        '
        'GridTagDI
        '
        Me.GridTagDI.AllowUserToAddRows = False
        Me.GridTagDI.AllowUserToDeleteRows = False
        Me.GridTagDI.AllowUserToResizeColumns = False
        Me.GridTagDI.AllowUserToResizeRows = False
        Me.GridTagDI.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        Me.GridTagDI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTagDI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagDI, Me.ValueDI, Me.AliasDI, Me.IndexDI})
        Me.GridTagDI.Location = New System.Drawing.Point(10, 74)
        Me.GridTagDI.MultiSelect = False
        Me.GridTagDI.Name = "GridTagDI"
        Me.GridTagDI.ReadOnly = True
        Me.GridTagDI.RowHeadersVisible = False
        Me.GridTagDI.RowTemplate.Height = 20
        Me.GridTagDI.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTagDI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTagDI.Size = New System.Drawing.Size(311, 198)
        Me.GridTagDI.TabIndex = 11
        '
        'TagDI
        '
        Me.TagDI.HeaderText = "Tag"
        Me.TagDI.Name = "TagDI"
        Me.TagDI.ReadOnly = True
        Me.TagDI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TagDI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TagDI.Width = 50
        '
        'ValueDI
        '
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDI.DefaultCellStyle = DataGridViewCellStyle90
        Me.ValueDI.HeaderText = "Value"
        Me.ValueDI.Name = "ValueDI"
        Me.ValueDI.ReadOnly = True
        Me.ValueDI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ValueDI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ValueDI.Width = 41
        '
        'AliasDI
        '
        Me.AliasDI.HeaderText = "Alias"
        Me.AliasDI.Name = "AliasDI"
        Me.AliasDI.ReadOnly = True
        Me.AliasDI.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AliasDI.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AliasDI.Width = 235
        '
        'IndexDI
        '
        Me.IndexDI.HeaderText = "Index"
        Me.IndexDI.Name = "IndexDI"
        Me.IndexDI.ReadOnly = True
        Me.IndexDI.Width = 50
        '
        'TabFunBlock
        '
        Me.TabFunBlock.BackColor = System.Drawing.Color.OldLace
        Me.TabFunBlock.Controls.Add(Me.GridFunBlock)
        Me.TabFunBlock.Controls.Add(Me.TextBox1)
        Me.TabFunBlock.Controls.Add(Me.cboFormat3)
        Me.TabFunBlock.Controls.Add(Me.TextBox2)
        Me.TabFunBlock.Controls.Add(Me.txtDigital)
        Me.TabFunBlock.Controls.Add(Me.txtAnalog)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock16)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock15)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock14)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock12)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock13)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock11)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock10)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock9)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock8)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock7)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock6)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock4)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock5)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock3)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock2)
        Me.TabFunBlock.Controls.Add(Me.optFunBlock1)
        Me.TabFunBlock.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabFunBlock.Location = New System.Drawing.Point(4, 24)
        Me.TabFunBlock.Name = "TabFunBlock"
        Me.TabFunBlock.Size = New System.Drawing.Size(1152, 495)
        Me.TabFunBlock.TabIndex = 3
        Me.TabFunBlock.Text = "Function Block"
        '
        'GridFunBlock
        '
        Me.GridFunBlock.AllowUserToAddRows = False
        Me.GridFunBlock.AllowUserToDeleteRows = False
        Me.GridFunBlock.AllowUserToResizeColumns = False
        Me.GridFunBlock.AllowUserToResizeRows = False
        Me.GridFunBlock.BackgroundColor = System.Drawing.Color.White
        Me.GridFunBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridFunBlock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FunBlockColumn1, Me.Column1, Me.FunBlockColumn2, Me.FunBlockColumn3, Me.FunBlockColumn4, Me.FunBlockColumn5, Me.Column2, Me.FunBlockColumn8, Me.FunBlockColumn9, Me.FunBlockColumn10, Me.FunBlockColumn11})
        Me.GridFunBlock.Location = New System.Drawing.Point(6, 73)
        Me.GridFunBlock.MultiSelect = False
        Me.GridFunBlock.Name = "GridFunBlock"
        Me.GridFunBlock.ReadOnly = True
        Me.GridFunBlock.RowHeadersVisible = False
        Me.GridFunBlock.RowTemplate.Height = 20
        Me.GridFunBlock.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridFunBlock.Size = New System.Drawing.Size(700, 417)
        Me.GridFunBlock.TabIndex = 9
        '
        'FunBlockColumn1
        '
        Me.FunBlockColumn1.HeaderText = "Tag"
        Me.FunBlockColumn1.Name = "FunBlockColumn1"
        Me.FunBlockColumn1.ReadOnly = True
        Me.FunBlockColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn1.Width = 60
        '
        'Column1
        '
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.Lavender
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle72
        Me.Column1.HeaderText = "  Address"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 70
        '
        'FunBlockColumn2
        '
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle73.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn2.DefaultCellStyle = DataGridViewCellStyle73
        Me.FunBlockColumn2.HeaderText = "    Addr"
        Me.FunBlockColumn2.Name = "FunBlockColumn2"
        Me.FunBlockColumn2.ReadOnly = True
        Me.FunBlockColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn2.Width = 60
        '
        'FunBlockColumn3
        '
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle74.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn3.DefaultCellStyle = DataGridViewCellStyle74
        Me.FunBlockColumn3.HeaderText = "Addr + 1"
        Me.FunBlockColumn3.Name = "FunBlockColumn3"
        Me.FunBlockColumn3.ReadOnly = True
        Me.FunBlockColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn3.Width = 60
        '
        'FunBlockColumn4
        '
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle75.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn4.DefaultCellStyle = DataGridViewCellStyle75
        Me.FunBlockColumn4.HeaderText = "Addr + 2"
        Me.FunBlockColumn4.Name = "FunBlockColumn4"
        Me.FunBlockColumn4.ReadOnly = True
        Me.FunBlockColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn4.Width = 60
        '
        'FunBlockColumn5
        '
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn5.DefaultCellStyle = DataGridViewCellStyle76
        Me.FunBlockColumn5.HeaderText = "Addr + 3"
        Me.FunBlockColumn5.Name = "FunBlockColumn5"
        Me.FunBlockColumn5.ReadOnly = True
        Me.FunBlockColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn5.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle77
        Me.Column2.HeaderText = "  Address"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 70
        '
        'FunBlockColumn8
        '
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle91.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle91.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn8.DefaultCellStyle = DataGridViewCellStyle91
        Me.FunBlockColumn8.HeaderText = "    Addr"
        Me.FunBlockColumn8.Name = "FunBlockColumn8"
        Me.FunBlockColumn8.ReadOnly = True
        Me.FunBlockColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn8.Width = 60
        '
        'FunBlockColumn9
        '
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle92.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn9.DefaultCellStyle = DataGridViewCellStyle92
        Me.FunBlockColumn9.HeaderText = "Addr + 1"
        Me.FunBlockColumn9.Name = "FunBlockColumn9"
        Me.FunBlockColumn9.ReadOnly = True
        Me.FunBlockColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn9.Width = 60
        '
        'FunBlockColumn10
        '
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle93.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle93.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn10.DefaultCellStyle = DataGridViewCellStyle93
        Me.FunBlockColumn10.HeaderText = "Addr + 2"
        Me.FunBlockColumn10.Name = "FunBlockColumn10"
        Me.FunBlockColumn10.ReadOnly = True
        Me.FunBlockColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn10.Width = 60
        '
        'FunBlockColumn11
        '
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle94.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle94.ForeColor = System.Drawing.Color.Blue
        Me.FunBlockColumn11.DefaultCellStyle = DataGridViewCellStyle94
        Me.FunBlockColumn11.HeaderText = "Addr + 3"
        Me.FunBlockColumn11.Name = "FunBlockColumn11"
        Me.FunBlockColumn11.ReadOnly = True
        Me.FunBlockColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FunBlockColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunBlockColumn11.Width = 60
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Lavender
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(66, 54)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(71, 21)
        Me.TextBox1.TabIndex = 89
        Me.TextBox1.Text = "Analog"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cboFormat3
        '
        Me.cboFormat3.FormattingEnabled = True
        Me.cboFormat3.Items.AddRange(New Object() {"Hex", "Dec"})
        Me.cboFormat3.Location = New System.Drawing.Point(6, 54)
        Me.cboFormat3.Name = "cboFormat3"
        Me.cboFormat3.Size = New System.Drawing.Size(61, 23)
        Me.cboFormat3.TabIndex = 91
        Me.cboFormat3.Text = "Dec"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(376, 54)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(71, 21)
        Me.TextBox2.TabIndex = 90
        Me.TextBox2.Text = "Digital"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDigital
        '
        Me.txtDigital.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtDigital.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDigital.Location = New System.Drawing.Point(446, 54)
        Me.txtDigital.Name = "txtDigital"
        Me.txtDigital.ReadOnly = True
        Me.txtDigital.Size = New System.Drawing.Size(241, 21)
        Me.txtDigital.TabIndex = 88
        Me.txtDigital.Text = "Digital Values"
        Me.txtDigital.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAnalog
        '
        Me.txtAnalog.BackColor = System.Drawing.Color.Azure
        Me.txtAnalog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnalog.Location = New System.Drawing.Point(136, 54)
        Me.txtAnalog.Name = "txtAnalog"
        Me.txtAnalog.ReadOnly = True
        Me.txtAnalog.Size = New System.Drawing.Size(241, 21)
        Me.txtAnalog.TabIndex = 87
        Me.txtAnalog.Text = "Analog Values"
        Me.txtAnalog.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optFunBlock16
        '
        Me.optFunBlock16.AutoSize = True
        Me.optFunBlock16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock16.Location = New System.Drawing.Point(776, 28)
        Me.optFunBlock16.Name = "optFunBlock16"
        Me.optFunBlock16.Size = New System.Drawing.Size(93, 18)
        Me.optFunBlock16.TabIndex = 23
        Me.optFunBlock16.Text = "B960 ~ B1023"
        Me.optFunBlock16.UseVisualStyleBackColor = True
        '
        'optFunBlock15
        '
        Me.optFunBlock15.AutoSize = True
        Me.optFunBlock15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock15.Location = New System.Drawing.Point(663, 28)
        Me.optFunBlock15.Name = "optFunBlock15"
        Me.optFunBlock15.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock15.TabIndex = 22
        Me.optFunBlock15.Text = "B896 ~ B959"
        Me.optFunBlock15.UseVisualStyleBackColor = True
        '
        'optFunBlock14
        '
        Me.optFunBlock14.AutoSize = True
        Me.optFunBlock14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock14.Location = New System.Drawing.Point(550, 28)
        Me.optFunBlock14.Name = "optFunBlock14"
        Me.optFunBlock14.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock14.TabIndex = 21
        Me.optFunBlock14.Text = "B832 ~ B895"
        Me.optFunBlock14.UseVisualStyleBackColor = True
        '
        'optFunBlock12
        '
        Me.optFunBlock12.AutoSize = True
        Me.optFunBlock12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock12.Location = New System.Drawing.Point(324, 28)
        Me.optFunBlock12.Name = "optFunBlock12"
        Me.optFunBlock12.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock12.TabIndex = 20
        Me.optFunBlock12.Text = "B704 ~ B767"
        Me.optFunBlock12.UseVisualStyleBackColor = True
        '
        'optFunBlock13
        '
        Me.optFunBlock13.AutoSize = True
        Me.optFunBlock13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock13.Location = New System.Drawing.Point(437, 28)
        Me.optFunBlock13.Name = "optFunBlock13"
        Me.optFunBlock13.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock13.TabIndex = 19
        Me.optFunBlock13.Text = "B768 ~ B831"
        Me.optFunBlock13.UseVisualStyleBackColor = True
        '
        'optFunBlock11
        '
        Me.optFunBlock11.AutoSize = True
        Me.optFunBlock11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock11.Location = New System.Drawing.Point(211, 28)
        Me.optFunBlock11.Name = "optFunBlock11"
        Me.optFunBlock11.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock11.TabIndex = 18
        Me.optFunBlock11.Text = "B640 ~ B703"
        Me.optFunBlock11.UseVisualStyleBackColor = True
        '
        'optFunBlock10
        '
        Me.optFunBlock10.AutoSize = True
        Me.optFunBlock10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock10.Location = New System.Drawing.Point(104, 28)
        Me.optFunBlock10.Name = "optFunBlock10"
        Me.optFunBlock10.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock10.TabIndex = 17
        Me.optFunBlock10.Text = "B576 ~ B639"
        Me.optFunBlock10.UseVisualStyleBackColor = True
        '
        'optFunBlock9
        '
        Me.optFunBlock9.AutoSize = True
        Me.optFunBlock9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock9.Location = New System.Drawing.Point(9, 28)
        Me.optFunBlock9.Name = "optFunBlock9"
        Me.optFunBlock9.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock9.TabIndex = 16
        Me.optFunBlock9.Text = "B512 ~ B575"
        Me.optFunBlock9.UseVisualStyleBackColor = True
        '
        'optFunBlock8
        '
        Me.optFunBlock8.AutoSize = True
        Me.optFunBlock8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock8.Location = New System.Drawing.Point(776, 8)
        Me.optFunBlock8.Name = "optFunBlock8"
        Me.optFunBlock8.Size = New System.Drawing.Size(86, 18)
        Me.optFunBlock8.TabIndex = 15
        Me.optFunBlock8.Text = "B448 ~ B511"
        Me.optFunBlock8.UseVisualStyleBackColor = True
        '
        'optFunBlock7
        '
        Me.optFunBlock7.AutoSize = True
        Me.optFunBlock7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock7.Location = New System.Drawing.Point(663, 8)
        Me.optFunBlock7.Name = "optFunBlock7"
        Me.optFunBlock7.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock7.TabIndex = 14
        Me.optFunBlock7.Text = "B384 ~ B447"
        Me.optFunBlock7.UseVisualStyleBackColor = True
        '
        'optFunBlock6
        '
        Me.optFunBlock6.AutoSize = True
        Me.optFunBlock6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock6.Location = New System.Drawing.Point(550, 8)
        Me.optFunBlock6.Name = "optFunBlock6"
        Me.optFunBlock6.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock6.TabIndex = 13
        Me.optFunBlock6.Text = "B320 ~ B383"
        Me.optFunBlock6.UseVisualStyleBackColor = True
        '
        'optFunBlock4
        '
        Me.optFunBlock4.AutoSize = True
        Me.optFunBlock4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock4.Location = New System.Drawing.Point(324, 8)
        Me.optFunBlock4.Name = "optFunBlock4"
        Me.optFunBlock4.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock4.TabIndex = 12
        Me.optFunBlock4.Text = "B192 ~ B255"
        Me.optFunBlock4.UseVisualStyleBackColor = True
        '
        'optFunBlock5
        '
        Me.optFunBlock5.AutoSize = True
        Me.optFunBlock5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock5.Location = New System.Drawing.Point(437, 8)
        Me.optFunBlock5.Name = "optFunBlock5"
        Me.optFunBlock5.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock5.TabIndex = 11
        Me.optFunBlock5.Text = "B256 ~ B319"
        Me.optFunBlock5.UseVisualStyleBackColor = True
        '
        'optFunBlock3
        '
        Me.optFunBlock3.AutoSize = True
        Me.optFunBlock3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock3.Location = New System.Drawing.Point(211, 8)
        Me.optFunBlock3.Name = "optFunBlock3"
        Me.optFunBlock3.Size = New System.Drawing.Size(87, 18)
        Me.optFunBlock3.TabIndex = 10
        Me.optFunBlock3.Text = "B128 ~ B191"
        Me.optFunBlock3.UseVisualStyleBackColor = True
        '
        'optFunBlock2
        '
        Me.optFunBlock2.AutoSize = True
        Me.optFunBlock2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock2.Location = New System.Drawing.Point(104, 8)
        Me.optFunBlock2.Name = "optFunBlock2"
        Me.optFunBlock2.Size = New System.Drawing.Size(81, 18)
        Me.optFunBlock2.TabIndex = 8
        Me.optFunBlock2.Text = "B64 ~ B127"
        Me.optFunBlock2.UseVisualStyleBackColor = True
        '
        'optFunBlock1
        '
        Me.optFunBlock1.AutoSize = True
        Me.optFunBlock1.Checked = True
        Me.optFunBlock1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFunBlock1.Location = New System.Drawing.Point(9, 8)
        Me.optFunBlock1.Name = "optFunBlock1"
        Me.optFunBlock1.Size = New System.Drawing.Size(69, 18)
        Me.optFunBlock1.TabIndex = 7
        Me.optFunBlock1.TabStop = True
        Me.optFunBlock1.Text = "B0 ~ B63"
        Me.optFunBlock1.UseVisualStyleBackColor = True
        '
        'TabDatabase
        '
        Me.TabDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.TabDatabase.Controls.Add(Me.MenuStrip1)
        Me.TabDatabase.Controls.Add(Me.cmdOpenDB)
        Me.TabDatabase.Controls.Add(Me.lblDisplayDB)
        Me.TabDatabase.Controls.Add(Me.cboDisplayDB)
        Me.TabDatabase.Controls.Add(Me.lblSCateDB)
        Me.TabDatabase.Controls.Add(Me.cboSCateDB)
        Me.TabDatabase.Controls.Add(Me.lblMCateDB)
        Me.TabDatabase.Controls.Add(Me.cboMCateDB)
        Me.TabDatabase.Controls.Add(Me.grpInterval)
        Me.TabDatabase.Controls.Add(Me.grpHexDec)
        Me.TabDatabase.Controls.Add(Me.lblSelection)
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
        Me.TabDatabase.Size = New System.Drawing.Size(1197, 618)
        Me.TabDatabase.TabIndex = 0
        Me.TabDatabase.Text = "Database"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuSelection})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1191, 24)
        Me.MenuStrip1.TabIndex = 110
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MenuSelection
        '
        Me.MenuSelection.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemSysInfo, Me.ToolStripSeparator1, Me.ItemDigital, Me.ToolStripSeparator9, Me.ItemAnalog})
        Me.MenuSelection.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuSelection.ForeColor = System.Drawing.Color.Black
        Me.MenuSelection.Name = "MenuSelection"
        Me.MenuSelection.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuSelection.Size = New System.Drawing.Size(113, 20)
        Me.MenuSelection.Text = "Item Selection(&S)"
        '
        'ItemSysInfo
        '
        Me.ItemSysInfo.Name = "ItemSysInfo"
        Me.ItemSysInfo.Size = New System.Drawing.Size(180, 22)
        Me.ItemSysInfo.Text = "System Information"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'ItemDigital
        '
        Me.ItemDigital.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItemDIO, Me.ToolStripSeparator2, Me.ItemDFlag, Me.ToolStripSeparator3, Me.ItemMisc})
    End Sub

End Class
