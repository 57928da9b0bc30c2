Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblMCateAllTags.Size = New System.Drawing.Size(101, 15)
        Me.lblMCateAllTags.TabIndex = 193
        Me.lblMCateAllTags.Text = "Primary Category"
        Me.lblMCateAllTags.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTagDI.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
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
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ValueDI.DefaultCellStyle = DataGridViewCellStyle37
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
        Me.TabFunBlock.Size = New System.Drawing.Size(1074, 579)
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
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.Lavender
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle38
        Me.Column1.HeaderText = "  Address"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = WM_WINDOWPOSCHANGING
        '
        'FBC2
        '
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.Blue
        Me.FBC2.DefaultCellStyle = DataGridViewCellStyle39
        Me.FBC2.HeaderText = "    Addr"
        Me.FBC2.Name = "FBC2"
        Me.FBC2.ReadOnly = True
        Me.FBC2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC2.Width = 60
        '
        'FBC3
        '
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Blue
        Me.FBC3.DefaultCellStyle = DataGridViewCellStyle40
        Me.FBC3.HeaderText = "Addr + 1"
        Me.FBC3.Name = "FBC3"
        Me.FBC3.ReadOnly = True
        Me.FBC3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC3.Width = 60
        '
        'FBC4
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        Me.FBC4.DefaultCellStyle = DataGridViewCellStyle1
        Me.FBC4.HeaderText = "Addr + 2"
        Me.FBC4.Name = "FBC4"
        Me.FBC4.ReadOnly = True
        Me.FBC4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC4.Width = 60
        '
        'FBC5
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        Me.FBC5.DefaultCellStyle = DataGridViewCellStyle2
        Me.FBC5.HeaderText = "Addr + 3"
        Me.FBC5.Name = "FBC5"
        Me.FBC5.ReadOnly = True
        Me.FBC5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC5.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column2.HeaderText = "  Address"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = WM_WINDOWPOSCHANGING
        '
        'FBC8
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Blue
        Me.FBC8.DefaultCellStyle = DataGridViewCellStyle4
        Me.FBC8.HeaderText = "    Addr"
        Me.FBC8.Name = "FBC8"
        Me.FBC8.ReadOnly = True
        Me.FBC8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC8.Width = 60
        '
        'FBC9
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.FBC9.DefaultCellStyle = DataGridViewCellStyle5
        Me.FBC9.HeaderText = "Addr + 1"
        Me.FBC9.Name = "FBC9"
        Me.FBC9.ReadOnly = True
        Me.FBC9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC9.Width = 60
        '
        'FBC10
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        Me.FBC10.DefaultCellStyle = DataGridViewCellStyle6
        Me.FBC10.HeaderText = "Addr + 2"
        Me.FBC10.Name = "FBC10"
        Me.FBC10.ReadOnly = True
        Me.FBC10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FBC10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FBC10.Width = 60
        '
        'FBC11
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.FBC11.DefaultCellStyle = DataGridViewCellStyle7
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
        Me.cboDisplayDB.TabIndex = 193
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
        Me.cboSCateDB.TabIndex = 190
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
        Me.cboMCateDB.TabIndex = 189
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
        'grpHexDec
        '
        Me.grpHexDec.Controls.Add(Me.cboFormatDB)
        Me.grpHexDec.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHexDec.Location = New System.Drawing.Point(178, 69)
        Me.grpHexDec.Name = "grpHexDec"
        Me.grpHexDec.Size = New System.Drawing.Size(68, 46)
        Me.grpHexDec.TabIndex = 113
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
        Me.cboFormatDB.TabIndex = 10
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
        Me.GroupBox9.Location = New System.Drawing.Point(278, 119)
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
        Me.GroupBox6.Location = New System.Drawing.Point(360, 119)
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
        Me.GroupBox7.Location = New System.Drawing.Point(912, 119)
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
        Me.GroupBox8.Location = New System.Drawing.Point(793, 119)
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
        Me.GroupBox5.Location = New System.Drawing.Point(672, 119)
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
        Me.GroupBox4.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(595, 119)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(72, 46)
        Me.GroupBox4.TabIndex = 103
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = " ID "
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
        Me.GroupBox3.Location = New System.Drawing.Point(908, 69)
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
        Me.GroupBox2.Location = New System.Drawing.Point(593, 69)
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
        Me.GroupBox1.Location = New System.Drawing.Point(278, 69)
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
    End Sub
End Class
