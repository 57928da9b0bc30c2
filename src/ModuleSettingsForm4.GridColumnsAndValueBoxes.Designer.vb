Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'Column13
        '
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Column13.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column13.HeaderText = "40705"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 65
        '
        'Column14
        '
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column14.HeaderText = "  "
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Visible = False
        Me.Column14.Width = 5
        '
        'Column15
        '
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column15.HeaderText = "40737"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 65
        '
        'Column16
        '
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Column16.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column16.HeaderText = " "
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 31
        '
        'DataGridViewTextBoxColumn17
        '
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn17.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn17.HeaderText = "40801"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.ReadOnly = True
        Me.DataGridViewTextBoxColumn17.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 65
        '
        'DataGridViewTextBoxColumn18
        '
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn18.HeaderText = "  "
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.ReadOnly = True
        Me.DataGridViewTextBoxColumn18.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Visible = False
        Me.DataGridViewTextBoxColumn18.Width = 5
        '
        'DataGridViewTextBoxColumn19
        '
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn19.HeaderText = "40833"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.ReadOnly = True
        Me.DataGridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 65
        '
        'DataGridViewTextBoxColumn20
        '
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn20.HeaderText = " "
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.ReadOnly = True
        Me.DataGridViewTextBoxColumn20.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 31
        '
        'DataGridViewTextBoxColumn21
        '
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn21.HeaderText = "40897"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 65
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn22.HeaderText = " "
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Visible = False
        Me.DataGridViewTextBoxColumn22.Width = 5
        '
        'DataGridViewTextBoxColumn23
        '
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn23.HeaderText = "40929"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.ReadOnly = True
        Me.DataGridViewTextBoxColumn23.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 65
        '
        'DataGridViewTextBoxColumn24
        '
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.DataGridViewTextBoxColumn24.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn24.HeaderText = " "
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        Me.DataGridViewTextBoxColumn24.ReadOnly = True
        Me.DataGridViewTextBoxColumn24.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn24.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn24.Width = 31
        '
        'txtAQ5CFS
        '
        Me.txtAQ5CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5CFS.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5CFS.MaxLength = 4
        Me.txtAQ5CFS.Name = "txtAQ5CFS"
        Me.txtAQ5CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5CFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5CFS, "0 ~ 4000")
        '
        'txtAQ4CFS
        '
        Me.txtAQ4CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4CFS.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4CFS.MaxLength = 4
        Me.txtAQ4CFS.Name = "txtAQ4CFS"
        Me.txtAQ4CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4CFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4CFS, "0 ~ 4000")
        '
        'txtAQ3CFS
        '
        Me.txtAQ3CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3CFS.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3CFS.MaxLength = 4
        Me.txtAQ3CFS.Name = "txtAQ3CFS"
        Me.txtAQ3CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3CFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3CFS, "0 ~ 4000")
        '
        'txtAQ2CFS
        '
        Me.txtAQ2CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2CFS.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2CFS.MaxLength = 4
        Me.txtAQ2CFS.Name = "txtAQ2CFS"
        Me.txtAQ2CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2CFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2CFS, "0 ~ 4000")
        '
        'txtAQ1CFS
        '
        Me.txtAQ1CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1CFS.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1CFS.MaxLength = 4
        Me.txtAQ1CFS.Name = "txtAQ1CFS"
        Me.txtAQ1CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1CFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1CFS, "0 ~ 4000")
        '
        'txtAQ0CFS
        '
        Me.txtAQ0CFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0CFS.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0CFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0CFS.MaxLength = 4
        Me.txtAQ0CFS.Name = "txtAQ0CFS"
        Me.txtAQ0CFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0CFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0CFS, "0 ~ 4000")
        '
        'txtAQ5PACFS
        '
        Me.txtAQ5PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PACFS.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PACFS.MaxLength = 4
        Me.txtAQ5PACFS.Name = "txtAQ5PACFS"
        Me.txtAQ5PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PACFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PACFS, "0 ~ 4000")
        '
        'txtAQ4PACFS
        '
        Me.txtAQ4PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PACFS.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PACFS.MaxLength = 4
        Me.txtAQ4PACFS.Name = "txtAQ4PACFS"
        Me.txtAQ4PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PACFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PACFS, "0 ~ 4000")
        '
        'txtAQ3PACFS
        '
        Me.txtAQ3PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PACFS.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PACFS.MaxLength = 4
        Me.txtAQ3PACFS.Name = "txtAQ3PACFS"
        Me.txtAQ3PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PACFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PACFS, "0 ~ 4000")
        '
        'txtAQ2PACFS
        '
        Me.txtAQ2PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PACFS.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PACFS.MaxLength = 4
        Me.txtAQ2PACFS.Name = "txtAQ2PACFS"
        Me.txtAQ2PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PACFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PACFS, "0 ~ 4000")
        '
        'txtAQ1PACFS
        '
        Me.txtAQ1PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PACFS.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PACFS.MaxLength = 4
        Me.txtAQ1PACFS.Name = "txtAQ1PACFS"
        Me.txtAQ1PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PACFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PACFS, "0 ~ 4000")
        '
        'txtAQ0PACFS
        '
        Me.txtAQ0PACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PACFS.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0PACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PACFS.MaxLength = 4
        Me.txtAQ0PACFS.Name = "txtAQ0PACFS"
        Me.txtAQ0PACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PACFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PACFS, "0 ~ 4000")
        '
        'txtAQ5PFCFS
        '
        Me.txtAQ5PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PFCFS.Location = New System.Drawing.Point(282, 42)
        Me.txtAQ5PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PFCFS.MaxLength = 5
        Me.txtAQ5PFCFS.Name = "txtAQ5PFCFS"
        Me.txtAQ5PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PFCFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PFCFS, "10 ~ 10000")
        '
        'txtAQ4PFCFS
        '
        Me.txtAQ4PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PFCFS.Location = New System.Drawing.Point(182, 42)
        Me.txtAQ4PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PFCFS.MaxLength = 5
        Me.txtAQ4PFCFS.Name = "txtAQ4PFCFS"
        Me.txtAQ4PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PFCFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PFCFS, "10 ~ 10000")
        '
        'txtAQ3PFCFS
        '
        Me.txtAQ3PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PFCFS.Location = New System.Drawing.Point(82, 42)
        Me.txtAQ3PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PFCFS.MaxLength = 5
        Me.txtAQ3PFCFS.Name = "txtAQ3PFCFS"
        Me.txtAQ3PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PFCFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PFCFS, "10 ~ 10000")
        '
        'txtAQ2PFCFS
        '
        Me.txtAQ2PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PFCFS.Location = New System.Drawing.Point(282, 16)
        Me.txtAQ2PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PFCFS.MaxLength = 5
        Me.txtAQ2PFCFS.Name = "txtAQ2PFCFS"
        Me.txtAQ2PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PFCFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PFCFS, "10 ~ 10000")
        '
        'txtAQ1PFCFS
        '
        Me.txtAQ1PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PFCFS.Location = New System.Drawing.Point(182, 16)
        Me.txtAQ1PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PFCFS.MaxLength = 5
        Me.txtAQ1PFCFS.Name = "txtAQ1PFCFS"
        Me.txtAQ1PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PFCFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PFCFS, "10 ~ 10000")
        '
        'txtAQ0PFCFS
        '
        Me.txtAQ0PFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PFCFS.Location = New System.Drawing.Point(82, 16)
        Me.txtAQ0PFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PFCFS.MaxLength = 5
        Me.txtAQ0PFCFS.Name = "txtAQ0PFCFS"
        Me.txtAQ0PFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PFCFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PFCFS, "10 ~ 10000")
        '
        'txtAQ5PRCFS
        '
        Me.txtAQ5PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PRCFS.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PRCFS.MaxLength = 3
        Me.txtAQ5PRCFS.Name = "txtAQ5PRCFS"
        Me.txtAQ5PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PRCFS.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PRCFS, "0 ~ 100")
        '
        'txtAQ4PRCFS
        '
        Me.txtAQ4PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PRCFS.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PRCFS.MaxLength = 3
        Me.txtAQ4PRCFS.Name = "txtAQ4PRCFS"
        Me.txtAQ4PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PRCFS.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PRCFS, "0 ~ 100")
        '
        'txtAQ3PRCFS
        '
        Me.txtAQ3PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PRCFS.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PRCFS.MaxLength = 3
        Me.txtAQ3PRCFS.Name = "txtAQ3PRCFS"
        Me.txtAQ3PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PRCFS.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PRCFS, "0 ~ 100")
        '
        'txtAQ2PRCFS
        '
        Me.txtAQ2PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PRCFS.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PRCFS.MaxLength = 3
        Me.txtAQ2PRCFS.Name = "txtAQ2PRCFS"
        Me.txtAQ2PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PRCFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PRCFS, "0 ~ 100")
        '
        'txtAQ1PRCFS
        '
        Me.txtAQ1PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PRCFS.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PRCFS.MaxLength = 3
        Me.txtAQ1PRCFS.Name = "txtAQ1PRCFS"
        Me.txtAQ1PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PRCFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PRCFS, "0 ~ 100")
        '
        'txtAQ0PRCFS
        '
        Me.txtAQ0PRCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PRCFS.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0PRCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PRCFS.MaxLength = 3
        Me.txtAQ0PRCFS.Name = "txtAQ0PRCFS"
        Me.txtAQ0PRCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PRCFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PRCFS, "0 ~ 100")
        '
        'txtAQ2ABACFS
        '
        Me.txtAQ2ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABACFS.Location = New System.Drawing.Point(120, 50)
        Me.txtAQ2ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABACFS.MaxLength = 4
        Me.txtAQ2ABACFS.Name = "txtAQ2ABACFS"
        Me.txtAQ2ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABACFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABACFS, "0 ~ 4000")
        '
        'txtAQ1ABACFS
        '
        Me.txtAQ1ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABACFS.Location = New System.Drawing.Point(261, 24)
        Me.txtAQ1ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABACFS.MaxLength = 4
        Me.txtAQ1ABACFS.Name = "txtAQ1ABACFS"
        Me.txtAQ1ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABACFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABACFS, "0 ~ 4000")
        '
        'txtAQ0ABACFS
        '
        Me.txtAQ0ABACFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABACFS.Location = New System.Drawing.Point(120, 24)
        Me.txtAQ0ABACFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABACFS.MaxLength = 4
        Me.txtAQ0ABACFS.Name = "txtAQ0ABACFS"
        Me.txtAQ0ABACFS.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABACFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABACFS, "0 ~ 4000")
        '
        'txtAQ2ABFCFS
        '
        Me.txtAQ2ABFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABFCFS.Location = New System.Drawing.Point(120, 40)
        Me.txtAQ2ABFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABFCFS.MaxLength = 5
        Me.txtAQ2ABFCFS.Name = "txtAQ2ABFCFS"
        Me.txtAQ2ABFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2ABFCFS.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABFCFS, "10 ~ 10000")
        '
        'txtAQ1ABFCFS
        '
        Me.txtAQ1ABFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABFCFS.Location = New System.Drawing.Point(261, 14)
        Me.txtAQ1ABFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABFCFS.MaxLength = 5
        Me.txtAQ1ABFCFS.Name = "txtAQ1ABFCFS"
        Me.txtAQ1ABFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1ABFCFS.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABFCFS, "10 ~ 10000")
        '
        'txtAQ0ABFCFS
        '
        Me.txtAQ0ABFCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABFCFS.Location = New System.Drawing.Point(120, 14)
        Me.txtAQ0ABFCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABFCFS.MaxLength = 5
        Me.txtAQ0ABFCFS.Name = "txtAQ0ABFCFS"
        Me.txtAQ0ABFCFS.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0ABFCFS.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABFCFS, "10 ~ 10000")
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(171, 165)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 5
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.txtTimeoutCFS, "0 ~ 32767")
        '
        'txtAQ5POAO
        '
        Me.txtAQ5POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5POAO.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5POAO.MaxLength = 4
        Me.txtAQ5POAO.Name = "txtAQ5POAO"
        Me.txtAQ5POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5POAO.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.txtAQ5POAO, "0 ~ 4000")
        '
        'txtAQ4POAO
        '
        Me.txtAQ4POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4POAO.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4POAO.MaxLength = 4
        Me.txtAQ4POAO.Name = "txtAQ4POAO"
        Me.txtAQ4POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4POAO.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtAQ4POAO, "0 ~ 4000")
        '
        'txtAQ3POAO
        '
        Me.txtAQ3POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3POAO.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3POAO.MaxLength = 4
        Me.txtAQ3POAO.Name = "txtAQ3POAO"
        Me.txtAQ3POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3POAO.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtAQ3POAO, "0 ~ 4000")
        '
        'txtAQ2POAO
        '
        Me.txtAQ2POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2POAO.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2POAO.MaxLength = 4
        Me.txtAQ2POAO.Name = "txtAQ2POAO"
        Me.txtAQ2POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2POAO.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtAQ2POAO, "0 ~ 4000")
        '
        'txtAQ1POAO
        '
        Me.txtAQ1POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1POAO.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1POAO.MaxLength = 4
        Me.txtAQ1POAO.Name = "txtAQ1POAO"
        Me.txtAQ1POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1POAO.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtAQ1POAO, "0 ~ 4000")
        '
        'txtAQ0POAO
        '
        Me.txtAQ0POAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0POAO.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0POAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0POAO.MaxLength = 4
        Me.txtAQ0POAO.Name = "txtAQ0POAO"
        Me.txtAQ0POAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0POAO.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtAQ0POAO, "0 ~ 4000")
        '
        'txtAQ5PAPOAO
        '
        Me.txtAQ5PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PAPOAO.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PAPOAO.MaxLength = 4
        Me.txtAQ5PAPOAO.Name = "txtAQ5PAPOAO"
        Me.txtAQ5PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PAPOAO.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PAPOAO, "0 ~ 4000")
        '
        'txtAQ4PAPOAO
        '
        Me.txtAQ4PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PAPOAO.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PAPOAO.MaxLength = 4
        Me.txtAQ4PAPOAO.Name = "txtAQ4PAPOAO"
        Me.txtAQ4PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PAPOAO.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PAPOAO, "0 ~ 4000")
        '
        'txtAQ3PAPOAO
        '
        Me.txtAQ3PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PAPOAO.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PAPOAO.MaxLength = 4
        Me.txtAQ3PAPOAO.Name = "txtAQ3PAPOAO"
        Me.txtAQ3PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PAPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PAPOAO, "0 ~ 4000")
        '
        'txtAQ2PAPOAO
        '
        Me.txtAQ2PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PAPOAO.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PAPOAO.MaxLength = 4
        Me.txtAQ2PAPOAO.Name = "txtAQ2PAPOAO"
        Me.txtAQ2PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PAPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PAPOAO, "0 ~ 4000")
        '
        'txtAQ1PAPOAO
        '
        Me.txtAQ1PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PAPOAO.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PAPOAO.MaxLength = 4
        Me.txtAQ1PAPOAO.Name = "txtAQ1PAPOAO"
        Me.txtAQ1PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PAPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PAPOAO, "0 ~ 4000")
        '
        'txtAQ0PAPOAO
        '
        Me.txtAQ0PAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PAPOAO.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0PAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PAPOAO.MaxLength = 4
        Me.txtAQ0PAPOAO.Name = "txtAQ0PAPOAO"
        Me.txtAQ0PAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PAPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PAPOAO, "0 ~ 4000")
        '
        'txtAQ5PFPOAO
        '
        Me.txtAQ5PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PFPOAO.Location = New System.Drawing.Point(282, 40)
        Me.txtAQ5PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PFPOAO.MaxLength = 5
        Me.txtAQ5PFPOAO.Name = "txtAQ5PFPOAO"
        Me.txtAQ5PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PFPOAO.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PFPOAO, "10 ~ 10000")
        '
        'txtAQ4PFPOAO
        '
        Me.txtAQ4PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PFPOAO.Location = New System.Drawing.Point(182, 40)
        Me.txtAQ4PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PFPOAO.MaxLength = 5
        Me.txtAQ4PFPOAO.Name = "txtAQ4PFPOAO"
        Me.txtAQ4PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PFPOAO.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PFPOAO, "10 ~ 10000")
        '
        'txtAQ3PFPOAO
        '
        Me.txtAQ3PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PFPOAO.Location = New System.Drawing.Point(82, 40)
        Me.txtAQ3PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PFPOAO.MaxLength = 5
        Me.txtAQ3PFPOAO.Name = "txtAQ3PFPOAO"
        Me.txtAQ3PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PFPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PFPOAO, "10 ~ 10000")
        '
        'txtAQ2PFPOAO
        '
        Me.txtAQ2PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PFPOAO.Location = New System.Drawing.Point(282, 14)
        Me.txtAQ2PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PFPOAO.MaxLength = 5
        Me.txtAQ2PFPOAO.Name = "txtAQ2PFPOAO"
        Me.txtAQ2PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PFPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PFPOAO, "10 ~ 10000")
        '
        'txtAQ1PFPOAO
        '
        Me.txtAQ1PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PFPOAO.Location = New System.Drawing.Point(182, 14)
        Me.txtAQ1PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PFPOAO.MaxLength = 5
        Me.txtAQ1PFPOAO.Name = "txtAQ1PFPOAO"
        Me.txtAQ1PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PFPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PFPOAO, "10 ~ 10000")
        '
        'txtAQ0PFPOAO
        '
        Me.txtAQ0PFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PFPOAO.Location = New System.Drawing.Point(82, 14)
        Me.txtAQ0PFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PFPOAO.MaxLength = 5
        Me.txtAQ0PFPOAO.Name = "txtAQ0PFPOAO"
        Me.txtAQ0PFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PFPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PFPOAO, "10 ~ 10000")
        '
        'txtAQ5PRPOAO
        '
        Me.txtAQ5PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PRPOAO.Location = New System.Drawing.Point(282, 50)
        Me.txtAQ5PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PRPOAO.MaxLength = 3
        Me.txtAQ5PRPOAO.Name = "txtAQ5PRPOAO"
        Me.txtAQ5PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PRPOAO.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtAQ5PRPOAO, "0 ~ 100")
        '
        'txtAQ4PRPOAO
        '
        Me.txtAQ4PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PRPOAO.Location = New System.Drawing.Point(182, 50)
        Me.txtAQ4PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PRPOAO.MaxLength = 3
        Me.txtAQ4PRPOAO.Name = "txtAQ4PRPOAO"
        Me.txtAQ4PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PRPOAO.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtAQ4PRPOAO, "0 ~ 100")
        '
        'txtAQ3PRPOAO
        '
        Me.txtAQ3PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PRPOAO.Location = New System.Drawing.Point(82, 50)
        Me.txtAQ3PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PRPOAO.MaxLength = 3
        Me.txtAQ3PRPOAO.Name = "txtAQ3PRPOAO"
        Me.txtAQ3PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PRPOAO.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.txtAQ3PRPOAO, "0 ~ 100")
        '
        'txtAQ2PRPOAO
        '
        Me.txtAQ2PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PRPOAO.Location = New System.Drawing.Point(282, 24)
        Me.txtAQ2PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PRPOAO.MaxLength = 3
        Me.txtAQ2PRPOAO.Name = "txtAQ2PRPOAO"
        Me.txtAQ2PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PRPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2PRPOAO, "0 ~ 100")
        '
        'txtAQ1PRPOAO
        '
        Me.txtAQ1PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PRPOAO.Location = New System.Drawing.Point(182, 24)
        Me.txtAQ1PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PRPOAO.MaxLength = 3
        Me.txtAQ1PRPOAO.Name = "txtAQ1PRPOAO"
        Me.txtAQ1PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PRPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1PRPOAO, "0 ~ 100")
        '
        'txtAQ0PRPOAO
        '
        Me.txtAQ0PRPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PRPOAO.Location = New System.Drawing.Point(82, 24)
        Me.txtAQ0PRPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PRPOAO.MaxLength = 3
        Me.txtAQ0PRPOAO.Name = "txtAQ0PRPOAO"
        Me.txtAQ0PRPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PRPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0PRPOAO, "0 ~ 100")
        '
        'txtAQ2ABAPOAO
        '
        Me.txtAQ2ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABAPOAO.Location = New System.Drawing.Point(120, 50)
        Me.txtAQ2ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABAPOAO.MaxLength = 4
        Me.txtAQ2ABAPOAO.Name = "txtAQ2ABAPOAO"
        Me.txtAQ2ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2ABAPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABAPOAO, "0 ~ 4000")
        '
        'txtAQ1ABAPOAO
        '
        Me.txtAQ1ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABAPOAO.Location = New System.Drawing.Point(261, 24)
        Me.txtAQ1ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABAPOAO.MaxLength = 4
        Me.txtAQ1ABAPOAO.Name = "txtAQ1ABAPOAO"
        Me.txtAQ1ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1ABAPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABAPOAO, "0 ~ 4000")
        '
        'txtAQ0ABAPOAO
        '
        Me.txtAQ0ABAPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABAPOAO.Location = New System.Drawing.Point(120, 24)
        Me.txtAQ0ABAPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABAPOAO.MaxLength = 4
        Me.txtAQ0ABAPOAO.Name = "txtAQ0ABAPOAO"
        Me.txtAQ0ABAPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0ABAPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABAPOAO, "0 ~ 4000")
        '
        'txtAQ2ABFPOAO
        '
        Me.txtAQ2ABFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2ABFPOAO.Location = New System.Drawing.Point(120, 40)
        Me.txtAQ2ABFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2ABFPOAO.MaxLength = 5
        Me.txtAQ2ABFPOAO.Name = "txtAQ2ABFPOAO"
        Me.txtAQ2ABFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2ABFPOAO.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.txtAQ2ABFPOAO, "10 ~ 10000")
        '
        'txtAQ1ABFPOAO
        '
        Me.txtAQ1ABFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1ABFPOAO.Location = New System.Drawing.Point(261, 14)
        Me.txtAQ1ABFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1ABFPOAO.MaxLength = 5
        Me.txtAQ1ABFPOAO.Name = "txtAQ1ABFPOAO"
        Me.txtAQ1ABFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1ABFPOAO.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.txtAQ1ABFPOAO, "10 ~ 10000")
        '
        'txtAQ0ABFPOAO
        '
        Me.txtAQ0ABFPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0ABFPOAO.Location = New System.Drawing.Point(120, 14)
        Me.txtAQ0ABFPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0ABFPOAO.MaxLength = 5
        Me.txtAQ0ABFPOAO.Name = "txtAQ0ABFPOAO"
        Me.txtAQ0ABFPOAO.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0ABFPOAO.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.txtAQ0ABFPOAO, "10 ~ 10000")
        '
        'txtAQOffset5
        '
        Me.txtAQOffset5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset5.Location = New System.Drawing.Point(274, 56)
        Me.txtAQOffset5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset5.MaxLength = 5
        Me.txtAQOffset5.Name = "txtAQOffset5"
        Me.txtAQOffset5.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset5.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.txtAQOffset5, "-1000 ~ 1000")
        '
        'txtAQOffset4
        '
        Me.txtAQOffset4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset4.Location = New System.Drawing.Point(181, 56)
        Me.txtAQOffset4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset4.MaxLength = 5
        Me.txtAQOffset4.Name = "txtAQOffset4"
        Me.txtAQOffset4.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset4.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.txtAQOffset4, "-1000 ~ 1000")
        '
        'txtAQOffset2
        '
        Me.txtAQOffset2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset2.Location = New System.Drawing.Point(274, 32)
        Me.txtAQOffset2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset2.MaxLength = 5
        Me.txtAQOffset2.Name = "txtAQOffset2"
        Me.txtAQOffset2.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset2.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.txtAQOffset2, "-1000 ~ 1000")
        '
        'txtAQOffset3
        '
        Me.txtAQOffset3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset3.Location = New System.Drawing.Point(88, 56)
        Me.txtAQOffset3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset3.MaxLength = 5
        Me.txtAQOffset3.Name = "txtAQOffset3"
        Me.txtAQOffset3.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset3.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtAQOffset3, "-1000 ~ 1000")
    End Sub
End Class
