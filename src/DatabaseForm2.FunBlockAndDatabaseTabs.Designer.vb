Partial Public Class DatabaseForm2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		'
		'GridTagDFlag
		'
		DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.GridTagDFlag.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle48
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
		Me.TagDFlag.Width = 38
		'
		'ValueDFlag
		'
		DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.ValueDFlag.DefaultCellStyle = DataGridViewCellStyle49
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
		DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.GridTagDQ.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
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
		Me.TagDQ.Width = 38
		'
		'ValueDQ
		'
		DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.ValueDQ.DefaultCellStyle = DataGridViewCellStyle51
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
		DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Control
		DataGridViewCellStyle52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.GridTagDI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle52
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
		Me.TagDI.Width = 38
		'
		'ValueDI
		'
		DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.ValueDI.DefaultCellStyle = DataGridViewCellStyle53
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
		Me.TabFunBlock.Size = New System.Drawing.Size(1074, 495)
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
		Me.GridFunBlock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FBC1, Me.Column1, Me.FBC2, Me.FBC3, Me.FBC4, Me.FBC5, Me.Column2, Me.FBC8, Me.FBC9, Me.FBC10, Me.FBC11})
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
		'FBC1
		'
		Me.FBC1.HeaderText = "Tag"
		Me.FBC1.Name = "FBC1"
		Me.FBC1.ReadOnly = True
		Me.FBC1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC1.Width = 60
		'
		'Column1
		'
		DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle54.BackColor = System.Drawing.Color.Lavender
		Me.Column1.DefaultCellStyle = DataGridViewCellStyle54
		Me.Column1.HeaderText = "  Address"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column1.Width = 70
		'
		'FBC2
		'
		DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle55.BackColor = System.Drawing.Color.Azure
		DataGridViewCellStyle55.ForeColor = System.Drawing.Color.Blue
		Me.FBC2.DefaultCellStyle = DataGridViewCellStyle55
		Me.FBC2.HeaderText = "    Addr"
		Me.FBC2.Name = "FBC2"
		Me.FBC2.ReadOnly = True
		Me.FBC2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC2.Width = 60
		'
		'FBC3
		'
		DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle56.BackColor = System.Drawing.Color.Azure
		DataGridViewCellStyle56.ForeColor = System.Drawing.Color.Blue
		Me.FBC3.DefaultCellStyle = DataGridViewCellStyle56
		Me.FBC3.HeaderText = "Addr + 1"
		Me.FBC3.Name = "FBC3"
		Me.FBC3.ReadOnly = True
		Me.FBC3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC3.Width = 60
		'
		'FBC4
		'
		DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle57.BackColor = System.Drawing.Color.Azure
		DataGridViewCellStyle57.ForeColor = System.Drawing.Color.Blue
		Me.FBC4.DefaultCellStyle = DataGridViewCellStyle57
		Me.FBC4.HeaderText = "Addr + 2"
		Me.FBC4.Name = "FBC4"
		Me.FBC4.ReadOnly = True
		Me.FBC4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC4.Width = 60
		'
		'FBC5
		'
		DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
		DataGridViewCellStyle58.BackColor = System.Drawing.Color.Azure
		DataGridViewCellStyle58.ForeColor = System.Drawing.Color.Blue
		Me.FBC5.DefaultCellStyle = DataGridViewCellStyle58
		Me.FBC5.HeaderText = "Addr + 3"
		Me.FBC5.Name = "FBC5"
		Me.FBC5.ReadOnly = True
		Me.FBC5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC5.Width = 60
		'
		'Column2
		'
		DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle59.BackColor = System.Drawing.Color.PaleGoldenrod
		Me.Column2.DefaultCellStyle = DataGridViewCellStyle59
		Me.Column2.HeaderText = "  Address"
		Me.Column2.Name = "Column2"
		Me.Column2.ReadOnly = True
		Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column2.Width = 70
		'
		'FBC8
		'
		DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle60.BackColor = System.Drawing.Color.LightGoldenrodYellow
		DataGridViewCellStyle60.ForeColor = System.Drawing.Color.Blue
		Me.FBC8.DefaultCellStyle = DataGridViewCellStyle60
		Me.FBC8.HeaderText = "    Addr"
		Me.FBC8.Name = "FBC8"
		Me.FBC8.ReadOnly = True
		Me.FBC8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC8.Width = 60
		'
		'FBC9
		'
		DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle61.BackColor = System.Drawing.Color.LightGoldenrodYellow
		DataGridViewCellStyle61.ForeColor = System.Drawing.Color.Blue
		Me.FBC9.DefaultCellStyle = DataGridViewCellStyle61
		Me.FBC9.HeaderText = "Addr + 1"
		Me.FBC9.Name = "FBC9"
		Me.FBC9.ReadOnly = True
		Me.FBC9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC9.Width = 60
		'
		'FBC10
		'
		DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle62.BackColor = System.Drawing.Color.LightGoldenrodYellow
		DataGridViewCellStyle62.ForeColor = System.Drawing.Color.Blue
		Me.FBC10.DefaultCellStyle = DataGridViewCellStyle62
		Me.FBC10.HeaderText = "Addr + 2"
		Me.FBC10.Name = "FBC10"
		Me.FBC10.ReadOnly = True
		Me.FBC10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC10.Width = 60
		'
		'FBC11
		'
		DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle63.BackColor = System.Drawing.Color.LightGoldenrodYellow
		DataGridViewCellStyle63.ForeColor = System.Drawing.Color.Blue
		Me.FBC11.DefaultCellStyle = DataGridViewCellStyle63
		Me.FBC11.HeaderText = "Addr + 3"
		Me.FBC11.Name = "FBC11"
		Me.FBC11.ReadOnly = True
		Me.FBC11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.FBC11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.FBC11.Width = 60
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
		Me.TabDatabase.Controls.Add(Me.GroupBox25)
		Me.TabDatabase.Controls.Add(Me.GroupBox24)
		Me.TabDatabase.Controls.Add(Me.GroupBox15)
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
		Me.TabDatabase.Controls.Add(Me.MenuStrip1)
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
		'GroupBox25
		'
		Me.GroupBox25.Controls.Add(Me.cboDBIP)
		Me.GroupBox25.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox25.Location = New System.Drawing.Point(1074, 119)
		Me.GroupBox25.Name = "GroupBox25"
		Me.GroupBox25.Size = New System.Drawing.Size(112, 46)
		Me.GroupBox25.TabIndex = 44
		Me.GroupBox25.TabStop = False
		Me.GroupBox25.Text = " IP "
		'
		'cboDBIP
		'
		Me.cboDBIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDBIP.FormattingEnabled = True
		Me.cboDBIP.Location = New System.Drawing.Point(6, 17)
		Me.cboDBIP.Name = "cboDBIP"
		Me.cboDBIP.Size = New System.Drawing.Size(100, 23)
		Me.cboDBIP.TabIndex = 45
		Me.cboDBIP.Text = "*"
		'
		'GroupBox24
		'
		Me.GroupBox24.Controls.Add(Me.cboDBMode)
		Me.GroupBox24.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox24.Location = New System.Drawing.Point(991, 119)
		Me.GroupBox24.Name = "GroupBox24"
		Me.GroupBox24.Size = New System.Drawing.Size(77, 46)
		Me.GroupBox24.TabIndex = 42
		Me.GroupBox24.TabStop = False
		Me.GroupBox24.Text = " Mode "
		'
		'cboDBMode
		'
		Me.cboDBMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDBMode.FormattingEnabled = True
		Me.cboDBMode.Items.AddRange(New Object() {"*", "Server", "Station", "Groups", "Remote", "Slave"})
		Me.cboDBMode.Location = New System.Drawing.Point(6, 17)
		Me.cboDBMode.Name = "cboDBMode"
		Me.cboDBMode.Size = New System.Drawing.Size(65, 23)
		Me.cboDBMode.TabIndex = 43
		Me.cboDBMode.Text = "*"
		'
		'GroupBox15
		'
		Me.GroupBox15.Controls.Add(Me.cboDBConnect)
		Me.GroupBox15.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox15.Location = New System.Drawing.Point(908, 119)
		Me.GroupBox15.Name = "GroupBox15"
		Me.GroupBox15.Size = New System.Drawing.Size(77, 46)
		Me.GroupBox15.TabIndex = 40
		Me.GroupBox15.TabStop = False
		Me.GroupBox15.Text = " Connect "
		'
		'cboDBConnect
		'
		Me.cboDBConnect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDBConnect.FormattingEnabled = True
		Me.cboDBConnect.Items.AddRange(New Object() {"*", "--", "TCP", "UDP"})
		Me.cboDBConnect.Location = New System.Drawing.Point(6, 17)
		Me.cboDBConnect.Name = "cboDBConnect"
		Me.cboDBConnect.Size = New System.Drawing.Size(65, 23)
		Me.cboDBConnect.TabIndex = 41
		Me.cboDBConnect.Text = "*"
		'
		'lblDisplayDB
		'
		Me.lblDisplayDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDisplayDB.ForeColor = System.Drawing.Color.Brown
		Me.lblDisplayDB.Location = New System.Drawing.Point(886, 41)
		Me.lblDisplayDB.Name = "lblDisplayDB"
		Me.lblDisplayDB.Size = New System.Drawing.Size(42, 14)
		Me.lblDisplayDB.TabIndex = 194
		Me.lblDisplayDB.Text = "Display"
		Me.lblDisplayDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboDisplayDB
		'
		Me.cboDisplayDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDisplayDB.ForeColor = System.Drawing.Color.Brown
		Me.cboDisplayDB.FormattingEnabled = True
		Me.cboDisplayDB.Items.AddRange(New Object() {"Tag", "Alias"})
		Me.cboDisplayDB.Location = New System.Drawing.Point(928, 37)
		Me.cboDisplayDB.Name = "cboDisplayDB"
		Me.cboDisplayDB.Size = New System.Drawing.Size(58, 22)
		Me.cboDisplayDB.TabIndex = 2
		Me.cboDisplayDB.Tag = "ByPass"
		Me.cboDisplayDB.Text = "Tag"
		'
		'lblSCateDB
		'
		Me.lblSCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSCateDB.ForeColor = System.Drawing.Color.Brown
		Me.lblSCateDB.Location = New System.Drawing.Point(541, 41)
		Me.lblSCateDB.Name = "lblSCateDB"
		Me.lblSCateDB.Size = New System.Drawing.Size(107, 14)
		Me.lblSCateDB.TabIndex = 192
		Me.lblSCateDB.Text = "Secondary Category"
		Me.lblSCateDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboSCateDB
		'
		Me.cboSCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSCateDB.ForeColor = System.Drawing.Color.Brown
		Me.cboSCateDB.FormattingEnabled = True
		Me.cboSCateDB.Location = New System.Drawing.Point(648, 37)
		Me.cboSCateDB.Name = "cboSCateDB"
		Me.cboSCateDB.Size = New System.Drawing.Size(230, 22)
		Me.cboSCateDB.TabIndex = 1
		Me.cboSCateDB.Tag = "ByPass"
		'
		'lblMCateDB
		'
		Me.lblMCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMCateDB.ForeColor = System.Drawing.Color.Brown
		Me.lblMCateDB.Location = New System.Drawing.Point(213, 41)
		Me.lblMCateDB.Name = "lblMCateDB"
		Me.lblMCateDB.Size = New System.Drawing.Size(90, 14)
		Me.lblMCateDB.TabIndex = 191
		Me.lblMCateDB.Text = "Primary Category"
		Me.lblMCateDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'cboMCateDB
		'
		Me.cboMCateDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMCateDB.ForeColor = System.Drawing.Color.Brown
		Me.cboMCateDB.FormattingEnabled = True
		Me.cboMCateDB.Location = New System.Drawing.Point(303, 37)
		Me.cboMCateDB.Name = "cboMCateDB"
		Me.cboMCateDB.Size = New System.Drawing.Size(230, 22)
		Me.cboMCateDB.TabIndex = 0
		Me.cboMCateDB.Tag = "ByPass"
		'
		'grpInterval
		'
		Me.grpInterval.Controls.Add(Me.txtInterval)
		Me.grpInterval.Controls.Add(Me.cboInterval)
		Me.grpInterval.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpInterval.Location = New System.Drawing.Point(79, 69)
		Me.grpInterval.Name = "grpInterval"
		Me.grpInterval.Size = New System.Drawing.Size(95, 46)
		Me.grpInterval.TabIndex = 5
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
		Me.txtInterval.TabIndex = 6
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
		Me.cboInterval.TabIndex = 7
		Me.cboInterval.Text = "sec"
		'
		'grpHexDec
		'
		Me.grpHexDec.Controls.Add(Me.cboFormatDB)
		Me.grpHexDec.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpHexDec.Location = New System.Drawing.Point(178, 69)
		Me.grpHexDec.Name = "grpHexDec"
		Me.grpHexDec.Size = New System.Drawing.Size(68, 46)
		Me.grpHexDec.TabIndex = 8
		Me.grpHexDec.TabStop = False
		Me.grpHexDec.Text = " Format "
		'
		'cboFormatDB
		'
		Me.cboFormatDB.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFormatDB.FormattingEnabled = True
		Me.cboFormatDB.Items.AddRange(New Object() {"Hex", "Dec"})
		Me.cboFormatDB.Location = New System.Drawing.Point(7, 17)
		Me.cboFormatDB.Name = "cboFormatDB"
		Me.cboFormatDB.Size = New System.Drawing.Size(54, 23)
		Me.cboFormatDB.TabIndex = 9
		Me.cboFormatDB.Text = "Dec"
		'
		'lblSelection
		'
		Me.lblSelection.BackColor = System.Drawing.Color.White
		Me.lblSelection.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblSelection.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSelection.ForeColor = System.Drawing.Color.Brown
		Me.lblSelection.Location = New System.Drawing.Point(10, 38)
		Me.lblSelection.Name = "lblSelection"
		Me.lblSelection.Size = New System.Drawing.Size(189, 20)
		Me.lblSelection.TabIndex = 112
		Me.lblSelection.Text = "System Information"
		Me.lblSelection.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'GroupBox9
		'
		Me.GroupBox9.Controls.Add(Me.cboDBFirmware)
		Me.GroupBox9.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox9.Location = New System.Drawing.Point(991, 69)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Size = New System.Drawing.Size(77, 46)
		Me.GroupBox9.TabIndex = 28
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
		Me.cboDBFirmware.TabIndex = 29
		Me.cboDBFirmware.Text = "*"
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.cboDBSNum)
		Me.GroupBox6.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.Location = New System.Drawing.Point(278, 119)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(230, 46)
		Me.GroupBox6.TabIndex = 30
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
		Me.cboDBSNum.TabIndex = 31
		Me.cboDBSNum.Text = "*"
		'
		'GridDatabase
		'
		Me.GridDatabase.AllowUserToAddRows = False
		Me.GridDatabase.AllowUserToDeleteRows = False
		Me.GridDatabase.AllowUserToResizeColumns = False
		Me.GridDatabase.AllowUserToResizeRows = False
		Me.GridDatabase.BackgroundColor = System.Drawing.Color.White
		Me.GridDatabase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.GridDatabase.Location = New System.Drawing.Point(6, 172)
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
		Me.GroupBox7.Location = New System.Drawing.Point(829, 119)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(73, 46)
		Me.GroupBox7.TabIndex = 38
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = " Protocol "
		'
		'cboDBProtocol
		'
		Me.cboDBProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDBProtocol.FormattingEnabled = True
		Me.cboDBProtocol.Items.AddRange(New Object() {"*", "--", "RTU", "ASCII"})
		Me.cboDBProtocol.Location = New System.Drawing.Point(6, 17)
		Me.cboDBProtocol.Name = "cboDBProtocol"
		Me.cboDBProtocol.Size = New System.Drawing.Size(61, 23)
		Me.cboDBProtocol.TabIndex = 39
		Me.cboDBProtocol.Text = "*"
		'
		'GroupBox8
		'
		Me.GroupBox8.Controls.Add(Me.cboDBSettings)
		Me.GroupBox8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox8.Location = New System.Drawing.Point(712, 119)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(112, 46)
		Me.GroupBox8.TabIndex = 36
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = " Settings "
		'
		'cboDBSettings
		'
		Me.cboDBSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDBSettings.FormattingEnabled = True
		Me.cboDBSettings.Items.AddRange(New Object() {"*", "--", "Others"})
		Me.cboDBSettings.Location = New System.Drawing.Point(6, 17)
		Me.cboDBSettings.Name = "cboDBSettings"
		Me.cboDBSettings.Size = New System.Drawing.Size(100, 23)
		Me.cboDBSettings.TabIndex = 37
		Me.cboDBSettings.Text = "*"
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.cboDBStatus)
		Me.GroupBox5.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.Location = New System.Drawing.Point(593, 119)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(114, 46)
		Me.GroupBox5.TabIndex = 34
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
		Me.cboDBStatus.Size = New System.Drawing.Size(102, 23)
		Me.cboDBStatus.TabIndex = 35
		Me.cboDBStatus.Text = "*"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.cboDBID)
	End Sub
#End Region
End Class
