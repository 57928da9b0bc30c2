Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.AnalogInfoButton53.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton55
        '
        Me.AnalogInfoButton55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton55.Image = CType(resources.GetObject("bb55.Image"), System.Drawing.Image)
        Me.AnalogInfoButton55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton55.Location = New System.Drawing.Point(414, 262)
        Me.AnalogInfoButton55.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton55.Name = "bb55"
        Me.AnalogInfoButton55.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton55.TabIndex = 629
        Me.AnalogInfoButton55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton55.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton54
        '
        Me.AnalogInfoButton54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton54.Image = CType(resources.GetObject("bb54.Image"), System.Drawing.Image)
        Me.AnalogInfoButton54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton54.Location = New System.Drawing.Point(449, 262)
        Me.AnalogInfoButton54.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton54.Name = "bb54"
        Me.AnalogInfoButton54.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton54.TabIndex = 628
        Me.AnalogInfoButton54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton54.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton40
        '
        Me.AnalogInfoButton40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton40.Image = CType(resources.GetObject("bb40.Image"), System.Drawing.Image)
        Me.AnalogInfoButton40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton40.Location = New System.Drawing.Point(659, 227)
        Me.AnalogInfoButton40.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton40.Name = "bb40"
        Me.AnalogInfoButton40.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton40.TabIndex = 614
        Me.AnalogInfoButton40.Text = "40"
        Me.AnalogInfoButton40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton40.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton41
        '
        Me.AnalogInfoButton41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton41.Image = CType(resources.GetObject("bb41.Image"), System.Drawing.Image)
        Me.AnalogInfoButton41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton41.Location = New System.Drawing.Point(624, 227)
        Me.AnalogInfoButton41.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton41.Name = "bb41"
        Me.AnalogInfoButton41.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton41.TabIndex = 615
        Me.AnalogInfoButton41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton41.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton42
        '
        Me.AnalogInfoButton42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton42.Image = CType(resources.GetObject("bb42.Image"), System.Drawing.Image)
        Me.AnalogInfoButton42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton42.Location = New System.Drawing.Point(589, 227)
        Me.AnalogInfoButton42.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton42.Name = "bb42"
        Me.AnalogInfoButton42.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton42.TabIndex = 616
        Me.AnalogInfoButton42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton42.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton43
        '
        Me.AnalogInfoButton43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton43.Image = CType(resources.GetObject("bb43.Image"), System.Drawing.Image)
        Me.AnalogInfoButton43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton43.Location = New System.Drawing.Point(554, 227)
        Me.AnalogInfoButton43.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton43.Name = "bb43"
        Me.AnalogInfoButton43.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton43.TabIndex = 617
        Me.AnalogInfoButton43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton43.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton44
        '
        Me.AnalogInfoButton44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton44.Image = CType(resources.GetObject("bb44.Image"), System.Drawing.Image)
        Me.AnalogInfoButton44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton44.Location = New System.Drawing.Point(519, 227)
        Me.AnalogInfoButton44.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton44.Name = "bb44"
        Me.AnalogInfoButton44.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton44.TabIndex = 618
        Me.AnalogInfoButton44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton44.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton45
        '
        Me.AnalogInfoButton45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton45.Image = CType(resources.GetObject("bb45.Image"), System.Drawing.Image)
        Me.AnalogInfoButton45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton45.Location = New System.Drawing.Point(484, 227)
        Me.AnalogInfoButton45.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton45.Name = "bb45"
        Me.AnalogInfoButton45.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton45.TabIndex = 619
        Me.AnalogInfoButton45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton45.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton47
        '
        Me.AnalogInfoButton47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton47.Image = CType(resources.GetObject("bb47.Image"), System.Drawing.Image)
        Me.AnalogInfoButton47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton47.Location = New System.Drawing.Point(414, 227)
        Me.AnalogInfoButton47.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton47.Name = "bb47"
        Me.AnalogInfoButton47.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton47.TabIndex = 621
        Me.AnalogInfoButton47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton47.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton46
        '
        Me.AnalogInfoButton46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton46.Image = CType(resources.GetObject("bb46.Image"), System.Drawing.Image)
        Me.AnalogInfoButton46.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton46.Location = New System.Drawing.Point(449, 227)
        Me.AnalogInfoButton46.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton46.Name = "bb46"
        Me.AnalogInfoButton46.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton46.TabIndex = 620
        Me.AnalogInfoButton46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton46.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton32
        '
        Me.AnalogInfoButton32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton32.Image = CType(resources.GetObject("bb32.Image"), System.Drawing.Image)
        Me.AnalogInfoButton32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton32.Location = New System.Drawing.Point(659, 192)
        Me.AnalogInfoButton32.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton32.Name = "bb32"
        Me.AnalogInfoButton32.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton32.TabIndex = 606
        Me.AnalogInfoButton32.Text = "32"
        Me.AnalogInfoButton32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton32.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton33
        '
        Me.AnalogInfoButton33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton33.Image = CType(resources.GetObject("bb33.Image"), System.Drawing.Image)
        Me.AnalogInfoButton33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton33.Location = New System.Drawing.Point(624, 192)
        Me.AnalogInfoButton33.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton33.Name = "bb33"
        Me.AnalogInfoButton33.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton33.TabIndex = 607
        Me.AnalogInfoButton33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton33.UseVisualStyleBackColor = True
        '
        'AnalogButton34
        '
        Me.AnalogButton34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton34.Image = CType(resources.GetObject("bb34.Image"), System.Drawing.Image)
        Me.AnalogButton34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton34.Location = New System.Drawing.Point(589, 192)
        Me.AnalogButton34.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton34.Name = "bb34"
        Me.AnalogButton34.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton34.TabIndex = 608
        Me.AnalogButton34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton34.UseVisualStyleBackColor = True
        '
        'AnalogButton35
        '
        Me.AnalogButton35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton35.Image = CType(resources.GetObject("bb35.Image"), System.Drawing.Image)
        Me.AnalogButton35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton35.Location = New System.Drawing.Point(554, 192)
        Me.AnalogButton35.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton35.Name = "bb35"
        Me.AnalogButton35.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton35.TabIndex = 609
        Me.AnalogButton35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton35.UseVisualStyleBackColor = True
        '
        'AnalogButton36
        '
        Me.AnalogButton36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton36.Image = CType(resources.GetObject("bb36.Image"), System.Drawing.Image)
        Me.AnalogButton36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton36.Location = New System.Drawing.Point(519, 192)
        Me.AnalogButton36.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton36.Name = "bb36"
        Me.AnalogButton36.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton36.TabIndex = 610
        Me.AnalogButton36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton36.UseVisualStyleBackColor = True
        '
        'AnalogButton37
        '
        Me.AnalogButton37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton37.Image = CType(resources.GetObject("bb37.Image"), System.Drawing.Image)
        Me.AnalogButton37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton37.Location = New System.Drawing.Point(484, 192)
        Me.AnalogButton37.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton37.Name = "bb37"
        Me.AnalogButton37.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton37.TabIndex = 611
        Me.AnalogButton37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton37.UseVisualStyleBackColor = True
        '
        'AnalogButton39
        '
        Me.AnalogButton39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton39.Image = CType(resources.GetObject("bb39.Image"), System.Drawing.Image)
        Me.AnalogButton39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton39.Location = New System.Drawing.Point(414, 192)
        Me.AnalogButton39.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton39.Name = "bb39"
        Me.AnalogButton39.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton39.TabIndex = 613
        Me.AnalogButton39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton39.UseVisualStyleBackColor = True
        '
        'AnalogButton38
        '
        Me.AnalogButton38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton38.Image = CType(resources.GetObject("bb38.Image"), System.Drawing.Image)
        Me.AnalogButton38.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton38.Location = New System.Drawing.Point(449, 192)
        Me.AnalogButton38.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton38.Name = "bb38"
        Me.AnalogButton38.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton38.TabIndex = 612
        Me.AnalogButton38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton38.UseVisualStyleBackColor = True
        '
        'AnalogButton24
        '
        Me.AnalogButton24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton24.Image = CType(resources.GetObject("bb24.Image"), System.Drawing.Image)
        Me.AnalogButton24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton24.Location = New System.Drawing.Point(659, 157)
        Me.AnalogButton24.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton24.Name = "bb24"
        Me.AnalogButton24.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton24.TabIndex = 598
        Me.AnalogButton24.Text = "24"
        Me.AnalogButton24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton24.UseVisualStyleBackColor = True
        '
        'AnalogButton25
        '
        Me.AnalogButton25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton25.Image = CType(resources.GetObject("bb25.Image"), System.Drawing.Image)
        Me.AnalogButton25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton25.Location = New System.Drawing.Point(624, 157)
        Me.AnalogButton25.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton25.Name = "bb25"
        Me.AnalogButton25.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton25.TabIndex = 599
        Me.AnalogButton25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton25.UseVisualStyleBackColor = True
        '
        'AnalogButton26
        '
        Me.AnalogButton26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton26.Image = CType(resources.GetObject("bb26.Image"), System.Drawing.Image)
        Me.AnalogButton26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton26.Location = New System.Drawing.Point(589, 157)
        Me.AnalogButton26.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton26.Name = "bb26"
        Me.AnalogButton26.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton26.TabIndex = 600
        Me.AnalogButton26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton26.UseVisualStyleBackColor = True
        '
        'AnalogButton27
        '
        Me.AnalogButton27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton27.Image = CType(resources.GetObject("bb27.Image"), System.Drawing.Image)
        Me.AnalogButton27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton27.Location = New System.Drawing.Point(554, 157)
        Me.AnalogButton27.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton27.Name = "bb27"
        Me.AnalogButton27.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton27.TabIndex = 601
        Me.AnalogButton27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton27.UseVisualStyleBackColor = True
        '
        'AnalogButton28
        '
        Me.AnalogButton28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton28.Image = CType(resources.GetObject("bb28.Image"), System.Drawing.Image)
        Me.AnalogButton28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton28.Location = New System.Drawing.Point(519, 157)
        Me.AnalogButton28.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton28.Name = "bb28"
        Me.AnalogButton28.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton28.TabIndex = 602
        Me.AnalogButton28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton28.UseVisualStyleBackColor = True
        '
        'AnalogButton29
        '
        Me.AnalogButton29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton29.Image = CType(resources.GetObject("bb29.Image"), System.Drawing.Image)
        Me.AnalogButton29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton29.Location = New System.Drawing.Point(484, 157)
        Me.AnalogButton29.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton29.Name = "bb29"
        Me.AnalogButton29.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton29.TabIndex = 603
        Me.AnalogButton29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton29.UseVisualStyleBackColor = True
        '
        'AnalogButton31
        '
        Me.AnalogButton31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton31.Image = CType(resources.GetObject("bb31.Image"), System.Drawing.Image)
        Me.AnalogButton31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton31.Location = New System.Drawing.Point(414, 157)
        Me.AnalogButton31.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton31.Name = "bb31"
        Me.AnalogButton31.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton31.TabIndex = 605
        Me.AnalogButton31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton31.UseVisualStyleBackColor = True
        '
        'AnalogButton30
        '
        Me.AnalogButton30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton30.Image = CType(resources.GetObject("bb30.Image"), System.Drawing.Image)
        Me.AnalogButton30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton30.Location = New System.Drawing.Point(449, 157)
        Me.AnalogButton30.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton30.Name = "bb30"
        Me.AnalogButton30.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton30.TabIndex = 604
        Me.AnalogButton30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton30.UseVisualStyleBackColor = True
        '
        'AnalogButton16
        '
        Me.AnalogButton16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.AnalogButton16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton16.Location = New System.Drawing.Point(659, 122)
        Me.AnalogButton16.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton16.Name = "bb16"
        Me.AnalogButton16.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton16.TabIndex = 590
        Me.AnalogButton16.Text = "16"
        Me.AnalogButton16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton16.UseVisualStyleBackColor = True
        '
        'AnalogButton17
        '
        Me.AnalogButton17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.AnalogButton17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton17.Location = New System.Drawing.Point(624, 122)
        Me.AnalogButton17.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton17.Name = "bb17"
        Me.AnalogButton17.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton17.TabIndex = 591
        Me.AnalogButton17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton17.UseVisualStyleBackColor = True
        '
        'AnalogButton18
        '
        Me.AnalogButton18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.AnalogButton18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton18.Location = New System.Drawing.Point(589, 122)
        Me.AnalogButton18.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton18.Name = "bb18"
        Me.AnalogButton18.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton18.TabIndex = 592
        Me.AnalogButton18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton18.UseVisualStyleBackColor = True
        '
        'AnalogButton19
        '
        Me.AnalogButton19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.AnalogButton19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton19.Location = New System.Drawing.Point(554, 122)
        Me.AnalogButton19.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton19.Name = "bb19"
        Me.AnalogButton19.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton19.TabIndex = 593
        Me.AnalogButton19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton19.UseVisualStyleBackColor = True
        '
        'AnalogButton20
        '
        Me.AnalogButton20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.AnalogButton20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton20.Location = New System.Drawing.Point(519, 122)
        Me.AnalogButton20.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton20.Name = "bb20"
        Me.AnalogButton20.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton20.TabIndex = 594
        Me.AnalogButton20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton20.UseVisualStyleBackColor = True
        '
        'AnalogButton21
        '
        Me.AnalogButton21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.AnalogButton21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton21.Location = New System.Drawing.Point(484, 122)
        Me.AnalogButton21.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton21.Name = "bb21"
        Me.AnalogButton21.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton21.TabIndex = 595
        Me.AnalogButton21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton21.UseVisualStyleBackColor = True
        '
        'AnalogButton23
        '
        Me.AnalogButton23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.AnalogButton23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton23.Location = New System.Drawing.Point(414, 122)
        Me.AnalogButton23.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton23.Name = "bb23"
        Me.AnalogButton23.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton23.TabIndex = 597
        Me.AnalogButton23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton23.UseVisualStyleBackColor = True
        '
        'AnalogButton22
        '
        Me.AnalogButton22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogButton22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.AnalogButton22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogButton22.Location = New System.Drawing.Point(449, 122)
        Me.AnalogButton22.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogButton22.Name = "bb22"
        Me.AnalogButton22.Size = New System.Drawing.Size(36, 36)
        Me.AnalogButton22.TabIndex = 596
        Me.AnalogButton22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogButton22.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.Location = New System.Drawing.Point(659, 86)
        Me.Button8.Margin = New System.Windows.Forms.Padding(2)
        Me.Button8.Name = "bb8"
        Me.Button8.Size = New System.Drawing.Size(36, 36)
        Me.Button8.TabIndex = 582
        Me.Button8.Text = "8"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        Me.Button9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.Location = New System.Drawing.Point(624, 86)
        Me.Button9.Margin = New System.Windows.Forms.Padding(2)
        Me.Button9.Name = "bb9"
        Me.Button9.Size = New System.Drawing.Size(36, 36)
        Me.Button9.TabIndex = 583
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.Location = New System.Drawing.Point(589, 86)
        Me.Button10.Margin = New System.Windows.Forms.Padding(2)
        Me.Button10.Name = "bb10"
        Me.Button10.Size = New System.Drawing.Size(36, 36)
        Me.Button10.TabIndex = 584
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.Location = New System.Drawing.Point(554, 86)
        Me.Button11.Margin = New System.Windows.Forms.Padding(2)
        Me.Button11.Name = "bb11"
        Me.Button11.Size = New System.Drawing.Size(36, 36)
        Me.Button11.TabIndex = 585
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        Me.Button12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button12.Location = New System.Drawing.Point(519, 86)
        Me.Button12.Margin = New System.Windows.Forms.Padding(2)
        Me.Button12.Name = "bb12"
        Me.Button12.Size = New System.Drawing.Size(36, 36)
        Me.Button12.TabIndex = 586
        Me.Button12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button13.Location = New System.Drawing.Point(484, 86)
        Me.Button13.Margin = New System.Windows.Forms.Padding(2)
        Me.Button13.Name = "bb13"
        Me.Button13.Size = New System.Drawing.Size(36, 36)
        Me.Button13.TabIndex = 587
        Me.Button13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button15.Location = New System.Drawing.Point(414, 86)
        Me.Button15.Margin = New System.Windows.Forms.Padding(2)
        Me.Button15.Name = "bb15"
        Me.Button15.Size = New System.Drawing.Size(36, 36)
        Me.Button15.TabIndex = 589
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button14.Location = New System.Drawing.Point(449, 86)
        Me.Button14.Margin = New System.Windows.Forms.Padding(2)
        Me.Button14.Name = "bb14"
        Me.Button14.Size = New System.Drawing.Size(36, 36)
        Me.Button14.TabIndex = 588
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button0
        '
        Me.Button0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.Button0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button0.Location = New System.Drawing.Point(659, 51)
        Me.Button0.Margin = New System.Windows.Forms.Padding(2)
        Me.Button0.Name = "bb0"
        Me.Button0.Size = New System.Drawing.Size(36, 36)
        Me.Button0.TabIndex = 574
        Me.Button0.Text = "0"
        Me.Button0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(624, 51)
        Me.Button1.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1.Name = "bb1"
        Me.Button1.Size = New System.Drawing.Size(36, 36)
        Me.Button1.TabIndex = 575
        Me.Button1.Text = "1"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(589, 51)
        Me.Button2.Margin = New System.Windows.Forms.Padding(2)
        Me.Button2.Name = "bb2"
        Me.Button2.Size = New System.Drawing.Size(36, 36)
        Me.Button2.TabIndex = 576
        Me.Button2.Text = "2"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(554, 51)
        Me.Button3.Margin = New System.Windows.Forms.Padding(2)
        Me.Button3.Name = "bb3"
        Me.Button3.Size = New System.Drawing.Size(36, 36)
        Me.Button3.TabIndex = 577
        Me.Button3.Text = "3"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(519, 51)
        Me.Button4.Margin = New System.Windows.Forms.Padding(2)
        Me.Button4.Name = "bb4"
        Me.Button4.Size = New System.Drawing.Size(36, 36)
        Me.Button4.TabIndex = 578
        Me.Button4.Text = "4"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(484, 51)
        Me.Button5.Margin = New System.Windows.Forms.Padding(2)
        Me.Button5.Name = "bb5"
        Me.Button5.Size = New System.Drawing.Size(36, 36)
        Me.Button5.TabIndex = 579
        Me.Button5.Text = "5"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(414, 51)
        Me.Button7.Margin = New System.Windows.Forms.Padding(2)
        Me.Button7.Name = "bb7"
        Me.Button7.Size = New System.Drawing.Size(36, 36)
        Me.Button7.TabIndex = 581
        Me.Button7.Text = "7"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(449, 51)
        Me.Button6.Margin = New System.Windows.Forms.Padding(2)
        Me.Button6.Name = "bb6"
        Me.Button6.Size = New System.Drawing.Size(36, 36)
        Me.Button6.TabIndex = 580
        Me.Button6.Text = "6"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'cboAuxMemory
        '
        Me.cboAuxMemory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAuxMemory.FormattingEnabled = True
        Me.cboAuxMemory.Items.AddRange(New Object() {"Auxiliary memory M0 ~ M127", "Auxiliary memory M128 ~ M255", "Auxiliary memory M256 ~ M383", "Auxiliary memory M384 ~ M511", "Auxiliary memory M512 ~ M639", "Auxiliary memory M640 ~ M767", "Auxiliary memory M768 ~ M895", "Auxiliary memory M896 ~ M1023", "Auxiliary memory M1024 ~ M1151", "Auxiliary memory M1152 ~ M1279", "Auxiliary memory M1280 ~ M1407", "Auxiliary memory M1408 ~ M1535", "Auxiliary memory M1536 ~ M1663", "Auxiliary memory M1664 ~ M1791", "Auxiliary memory M1792 ~ M1919", "Auxiliary memory M1920 ~ M2047"})
        Me.cboAuxMemory.Location = New System.Drawing.Point(77, 16)
        Me.cboAuxMemory.Name = "cboAuxMemory"
        Me.cboAuxMemory.Size = New System.Drawing.Size(221, 23)
        Me.cboAuxMemory.TabIndex = 573
        Me.cboAuxMemory.Text = "Auxiliary memory M0 ~ M127"
        '
        'ActionButton120
        '
        Me.ActionButton120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton120.Image = CType(resources.GetObject("btn120.Image"), System.Drawing.Image)
        Me.ActionButton120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton120.Location = New System.Drawing.Point(264, 576)
        Me.ActionButton120.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton120.Name = "btn120"
        Me.ActionButton120.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton120.TabIndex = 565
        Me.ActionButton120.Text = "120"
        Me.ActionButton120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton120.UseVisualStyleBackColor = True
        '
        'ActionButton121
        '
        Me.ActionButton121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton121.Image = CType(resources.GetObject("btn121.Image"), System.Drawing.Image)
        Me.ActionButton121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton121.Location = New System.Drawing.Point(229, 576)
        Me.ActionButton121.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton121.Name = "btn121"
        Me.ActionButton121.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton121.TabIndex = 566
        Me.ActionButton121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton121.UseVisualStyleBackColor = True
        '
        'ActionButton122
        '
        Me.ActionButton122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton122.Image = CType(resources.GetObject("btn122.Image"), System.Drawing.Image)
        Me.ActionButton122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton122.Location = New System.Drawing.Point(194, 576)
        Me.ActionButton122.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton122.Name = "btn122"
        Me.ActionButton122.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton122.TabIndex = 567
        Me.ActionButton122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton122.UseVisualStyleBackColor = True
        '
        'ActionButton123
        '
        Me.ActionButton123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton123.Image = CType(resources.GetObject("btn123.Image"), System.Drawing.Image)
        Me.ActionButton123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton123.Location = New System.Drawing.Point(159, 576)
        Me.ActionButton123.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton123.Name = "btn123"
        Me.ActionButton123.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton123.TabIndex = 568
        Me.ActionButton123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton123.UseVisualStyleBackColor = True
        '
        'ActionButton124
        '
        Me.ActionButton124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton124.Image = CType(resources.GetObject("btn124.Image"), System.Drawing.Image)
        Me.ActionButton124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton124.Location = New System.Drawing.Point(124, 576)
        Me.ActionButton124.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton124.Name = "btn124"
        Me.ActionButton124.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton124.TabIndex = 569
        Me.ActionButton124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton124.UseVisualStyleBackColor = True
        '
        'ActionButton125
        '
        Me.ActionButton125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton125.Image = CType(resources.GetObject("btn125.Image"), System.Drawing.Image)
        Me.ActionButton125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton125.Location = New System.Drawing.Point(89, 576)
        Me.ActionButton125.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton125.Name = "btn125"
        Me.ActionButton125.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton125.TabIndex = 570
        Me.ActionButton125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton125.UseVisualStyleBackColor = True
        '
        'ActionButton127
        '
        Me.ActionButton127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton127.Image = CType(resources.GetObject("btn127.Image"), System.Drawing.Image)
        Me.ActionButton127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton127.Location = New System.Drawing.Point(19, 576)
        Me.ActionButton127.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton127.Name = "btn127"
        Me.ActionButton127.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton127.TabIndex = 572
        Me.ActionButton127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton127.UseVisualStyleBackColor = True
        '
        'ActionButton126
        '
        Me.ActionButton126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton126.Image = CType(resources.GetObject("btn126.Image"), System.Drawing.Image)
        Me.ActionButton126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton126.Location = New System.Drawing.Point(54, 576)
        Me.ActionButton126.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton126.Name = "btn126"
        Me.ActionButton126.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton126.TabIndex = 571
        Me.ActionButton126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton126.UseVisualStyleBackColor = True
        '
        'ActionButton88
        '
        Me.ActionButton88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton88.Image = CType(resources.GetObject("btn88.Image"), System.Drawing.Image)
        Me.ActionButton88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton88.Location = New System.Drawing.Point(264, 436)
        Me.ActionButton88.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton88.Name = "btn88"
        Me.ActionButton88.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton88.TabIndex = 533
        Me.ActionButton88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton88.UseVisualStyleBackColor = True
        '
        'ActionButton89
        '
        Me.ActionButton89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton89.Image = CType(resources.GetObject("btn89.Image"), System.Drawing.Image)
        Me.ActionButton89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton89.Location = New System.Drawing.Point(229, 436)
        Me.ActionButton89.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton89.Name = "btn89"
        Me.ActionButton89.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton89.TabIndex = 534
        Me.ActionButton89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton89.UseVisualStyleBackColor = True
        '
        'ActionButton90
        '
        Me.ActionButton90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton90.Image = CType(resources.GetObject("btn90.Image"), System.Drawing.Image)
        Me.ActionButton90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton90.Location = New System.Drawing.Point(194, 436)
        Me.ActionButton90.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton90.Name = "btn90"
        Me.ActionButton90.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton90.TabIndex = 535
        Me.ActionButton90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton90.UseVisualStyleBackColor = True
        '
        'ActionButton91
        '
        Me.ActionButton91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton91.Image = CType(resources.GetObject("btn91.Image"), System.Drawing.Image)
        Me.ActionButton91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton91.Location = New System.Drawing.Point(159, 436)
        Me.ActionButton91.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton91.Name = "btn91"
        Me.ActionButton91.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton91.TabIndex = 536
        Me.ActionButton91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton91.UseVisualStyleBackColor = True
        '
        'ActionButton92
        '
        Me.ActionButton92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton92.Image = CType(resources.GetObject("btn92.Image"), System.Drawing.Image)
        Me.ActionButton92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton92.Location = New System.Drawing.Point(124, 436)
        Me.ActionButton92.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton92.Name = "btn92"
        Me.ActionButton92.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton92.TabIndex = 537
        Me.ActionButton92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton92.UseVisualStyleBackColor = True
        '
        'ActionButton93
        '
        Me.ActionButton93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton93.Image = CType(resources.GetObject("btn93.Image"), System.Drawing.Image)
        Me.ActionButton93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton93.Location = New System.Drawing.Point(89, 436)
        Me.ActionButton93.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton93.Name = "btn93"
        Me.ActionButton93.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton93.TabIndex = 538
        Me.ActionButton93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton93.UseVisualStyleBackColor = True
        '
        'ActionButton95
        '
        Me.ActionButton95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton95.Image = CType(resources.GetObject("btn95.Image"), System.Drawing.Image)
        Me.ActionButton95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton95.Location = New System.Drawing.Point(19, 436)
        Me.ActionButton95.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton95.Name = "btn95"
        Me.ActionButton95.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton95.TabIndex = 540
        Me.ActionButton95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton95.UseVisualStyleBackColor = True
        '
        'ActionButton94
        '
        Me.ActionButton94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton94.Image = CType(resources.GetObject("btn94.Image"), System.Drawing.Image)
        Me.ActionButton94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton94.Location = New System.Drawing.Point(54, 436)
        Me.ActionButton94.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton94.Name = "btn94"
        Me.ActionButton94.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton94.TabIndex = 539
        Me.ActionButton94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton94.UseVisualStyleBackColor = True
        '
        'ActionButton80
        '
        Me.ActionButton80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton80.Image = CType(resources.GetObject("btn80.Image"), System.Drawing.Image)
        Me.ActionButton80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton80.Location = New System.Drawing.Point(264, 401)
        Me.ActionButton80.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton80.Name = "btn80"
        Me.ActionButton80.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton80.TabIndex = 525
        Me.ActionButton80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton80.UseVisualStyleBackColor = True
        '
        'ActionButton81
        '
        Me.ActionButton81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton81.Image = CType(resources.GetObject("btn81.Image"), System.Drawing.Image)
        Me.ActionButton81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton81.Location = New System.Drawing.Point(229, 401)
        Me.ActionButton81.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton81.Name = "btn81"
        Me.ActionButton81.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton81.TabIndex = 526
        Me.ActionButton81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton81.UseVisualStyleBackColor = True
        '
        'ActionButton82
        '
        Me.ActionButton82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton82.Image = CType(resources.GetObject("btn82.Image"), System.Drawing.Image)
        Me.ActionButton82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton82.Location = New System.Drawing.Point(194, 401)
        Me.ActionButton82.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton82.Name = "btn82"
        Me.ActionButton82.Size = New System.Drawing.Size(36, 36)
        Me.ActionButton82.TabIndex = 527
        Me.ActionButton82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ActionButton82.UseVisualStyleBackColor = True
        '
        'ActionButton83
        '
        Me.ActionButton83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton83.Image = CType(resources.GetObject("btn83.Image"), System.Drawing.Image)
        Me.ActionButton83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ActionButton83.Location = New System.Drawing.Point(159, 401)
        Me.ActionButton83.Margin = New System.Windows.Forms.Padding(2)
        Me.ActionButton83.Name = "btn83"
    End Sub
End Class
