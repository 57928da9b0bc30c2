Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.bb53.UseVisualStyleBackColor = True
        '
        'bb55
        '
        Me.bb55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb55.Image = CType(resources.GetObject("bb55.Image"), System.Drawing.Image)
        Me.bb55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb55.Location = New System.Drawing.Point(414, 262)
        Me.bb55.Margin = New System.Windows.Forms.Padding(2)
        Me.bb55.Name = "bb55"
        Me.bb55.Size = New System.Drawing.Size(36, 36)
        Me.bb55.TabIndex = 629
        Me.bb55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb55.UseVisualStyleBackColor = True
        '
        'bb54
        '
        Me.bb54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb54.Image = CType(resources.GetObject("bb54.Image"), System.Drawing.Image)
        Me.bb54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb54.Location = New System.Drawing.Point(449, 262)
        Me.bb54.Margin = New System.Windows.Forms.Padding(2)
        Me.bb54.Name = "bb54"
        Me.bb54.Size = New System.Drawing.Size(36, 36)
        Me.bb54.TabIndex = 628
        Me.bb54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb54.UseVisualStyleBackColor = True
        '
        'bb40
        '
        Me.bb40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb40.Image = CType(resources.GetObject("bb40.Image"), System.Drawing.Image)
        Me.bb40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb40.Location = New System.Drawing.Point(659, 227)
        Me.bb40.Margin = New System.Windows.Forms.Padding(2)
        Me.bb40.Name = "bb40"
        Me.bb40.Size = New System.Drawing.Size(36, 36)
        Me.bb40.TabIndex = 614
        Me.bb40.Text = "40"
        Me.bb40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb40.UseVisualStyleBackColor = True
        '
        'bb41
        '
        Me.bb41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb41.Image = CType(resources.GetObject("bb41.Image"), System.Drawing.Image)
        Me.bb41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb41.Location = New System.Drawing.Point(624, 227)
        Me.bb41.Margin = New System.Windows.Forms.Padding(2)
        Me.bb41.Name = "bb41"
        Me.bb41.Size = New System.Drawing.Size(36, 36)
        Me.bb41.TabIndex = 615
        Me.bb41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb41.UseVisualStyleBackColor = True
        '
        'bb42
        '
        Me.bb42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb42.Image = CType(resources.GetObject("bb42.Image"), System.Drawing.Image)
        Me.bb42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb42.Location = New System.Drawing.Point(589, 227)
        Me.bb42.Margin = New System.Windows.Forms.Padding(2)
        Me.bb42.Name = "bb42"
        Me.bb42.Size = New System.Drawing.Size(36, 36)
        Me.bb42.TabIndex = 616
        Me.bb42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb42.UseVisualStyleBackColor = True
        '
        'bb43
        '
        Me.bb43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb43.Image = CType(resources.GetObject("bb43.Image"), System.Drawing.Image)
        Me.bb43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb43.Location = New System.Drawing.Point(554, 227)
        Me.bb43.Margin = New System.Windows.Forms.Padding(2)
        Me.bb43.Name = "bb43"
        Me.bb43.Size = New System.Drawing.Size(36, 36)
        Me.bb43.TabIndex = 617
        Me.bb43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb43.UseVisualStyleBackColor = True
        '
        'bb44
        '
        Me.bb44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb44.Image = CType(resources.GetObject("bb44.Image"), System.Drawing.Image)
        Me.bb44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb44.Location = New System.Drawing.Point(519, 227)
        Me.bb44.Margin = New System.Windows.Forms.Padding(2)
        Me.bb44.Name = "bb44"
        Me.bb44.Size = New System.Drawing.Size(36, 36)
        Me.bb44.TabIndex = 618
        Me.bb44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb44.UseVisualStyleBackColor = True
        '
        'bb45
        '
        Me.bb45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb45.Image = CType(resources.GetObject("bb45.Image"), System.Drawing.Image)
        Me.bb45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb45.Location = New System.Drawing.Point(484, 227)
        Me.bb45.Margin = New System.Windows.Forms.Padding(2)
        Me.bb45.Name = "bb45"
        Me.bb45.Size = New System.Drawing.Size(36, 36)
        Me.bb45.TabIndex = 619
        Me.bb45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb45.UseVisualStyleBackColor = True
        '
        'bb47
        '
        Me.bb47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb47.Image = CType(resources.GetObject("bb47.Image"), System.Drawing.Image)
        Me.bb47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb47.Location = New System.Drawing.Point(414, 227)
        Me.bb47.Margin = New System.Windows.Forms.Padding(2)
        Me.bb47.Name = "bb47"
        Me.bb47.Size = New System.Drawing.Size(36, 36)
        Me.bb47.TabIndex = 621
        Me.bb47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb47.UseVisualStyleBackColor = True
        '
        'bb46
        '
        Me.bb46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb46.Image = CType(resources.GetObject("bb46.Image"), System.Drawing.Image)
        Me.bb46.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb46.Location = New System.Drawing.Point(449, 227)
        Me.bb46.Margin = New System.Windows.Forms.Padding(2)
        Me.bb46.Name = "bb46"
        Me.bb46.Size = New System.Drawing.Size(36, 36)
        Me.bb46.TabIndex = 620
        Me.bb46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb46.UseVisualStyleBackColor = True
        '
        'bb32
        '
        Me.bb32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb32.Image = CType(resources.GetObject("bb32.Image"), System.Drawing.Image)
        Me.bb32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb32.Location = New System.Drawing.Point(659, 192)
        Me.bb32.Margin = New System.Windows.Forms.Padding(2)
        Me.bb32.Name = "bb32"
        Me.bb32.Size = New System.Drawing.Size(36, 36)
        Me.bb32.TabIndex = 606
        Me.bb32.Text = "32"
        Me.bb32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb32.UseVisualStyleBackColor = True
        '
        'bb33
        '
        Me.bb33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb33.Image = CType(resources.GetObject("bb33.Image"), System.Drawing.Image)
        Me.bb33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb33.Location = New System.Drawing.Point(624, 192)
        Me.bb33.Margin = New System.Windows.Forms.Padding(2)
        Me.bb33.Name = "bb33"
        Me.bb33.Size = New System.Drawing.Size(36, 36)
        Me.bb33.TabIndex = 607
        Me.bb33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb33.UseVisualStyleBackColor = True
        '
        'bb34
        '
        Me.bb34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb34.Image = CType(resources.GetObject("bb34.Image"), System.Drawing.Image)
        Me.bb34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb34.Location = New System.Drawing.Point(589, 192)
        Me.bb34.Margin = New System.Windows.Forms.Padding(2)
        Me.bb34.Name = "bb34"
        Me.bb34.Size = New System.Drawing.Size(36, 36)
        Me.bb34.TabIndex = 608
        Me.bb34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb34.UseVisualStyleBackColor = True
        '
        'bb35
        '
        Me.bb35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb35.Image = CType(resources.GetObject("bb35.Image"), System.Drawing.Image)
        Me.bb35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb35.Location = New System.Drawing.Point(554, 192)
        Me.bb35.Margin = New System.Windows.Forms.Padding(2)
        Me.bb35.Name = "bb35"
        Me.bb35.Size = New System.Drawing.Size(36, 36)
        Me.bb35.TabIndex = 609
        Me.bb35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb35.UseVisualStyleBackColor = True
        '
        'bb36
        '
        Me.bb36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb36.Image = CType(resources.GetObject("bb36.Image"), System.Drawing.Image)
        Me.bb36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb36.Location = New System.Drawing.Point(519, 192)
        Me.bb36.Margin = New System.Windows.Forms.Padding(2)
        Me.bb36.Name = "bb36"
        Me.bb36.Size = New System.Drawing.Size(36, 36)
        Me.bb36.TabIndex = 610
        Me.bb36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb36.UseVisualStyleBackColor = True
        '
        'bb37
        '
        Me.bb37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb37.Image = CType(resources.GetObject("bb37.Image"), System.Drawing.Image)
        Me.bb37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb37.Location = New System.Drawing.Point(484, 192)
        Me.bb37.Margin = New System.Windows.Forms.Padding(2)
        Me.bb37.Name = "bb37"
        Me.bb37.Size = New System.Drawing.Size(36, 36)
        Me.bb37.TabIndex = 611
        Me.bb37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb37.UseVisualStyleBackColor = True
        '
        'bb39
        '
        Me.bb39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb39.Image = CType(resources.GetObject("bb39.Image"), System.Drawing.Image)
        Me.bb39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb39.Location = New System.Drawing.Point(414, 192)
        Me.bb39.Margin = New System.Windows.Forms.Padding(2)
        Me.bb39.Name = "bb39"
        Me.bb39.Size = New System.Drawing.Size(36, 36)
        Me.bb39.TabIndex = 613
        Me.bb39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb39.UseVisualStyleBackColor = True
        '
        'bb38
        '
        Me.bb38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb38.Image = CType(resources.GetObject("bb38.Image"), System.Drawing.Image)
        Me.bb38.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb38.Location = New System.Drawing.Point(449, 192)
        Me.bb38.Margin = New System.Windows.Forms.Padding(2)
        Me.bb38.Name = "bb38"
        Me.bb38.Size = New System.Drawing.Size(36, 36)
        Me.bb38.TabIndex = 612
        Me.bb38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb38.UseVisualStyleBackColor = True
        '
        'bb24
        '
        Me.bb24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb24.Image = CType(resources.GetObject("bb24.Image"), System.Drawing.Image)
        Me.bb24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb24.Location = New System.Drawing.Point(659, 157)
        Me.bb24.Margin = New System.Windows.Forms.Padding(2)
        Me.bb24.Name = "bb24"
        Me.bb24.Size = New System.Drawing.Size(36, 36)
        Me.bb24.TabIndex = 598
        Me.bb24.Text = "24"
        Me.bb24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb24.UseVisualStyleBackColor = True
        '
        'bb25
        '
        Me.bb25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb25.Image = CType(resources.GetObject("bb25.Image"), System.Drawing.Image)
        Me.bb25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb25.Location = New System.Drawing.Point(624, 157)
        Me.bb25.Margin = New System.Windows.Forms.Padding(2)
        Me.bb25.Name = "bb25"
        Me.bb25.Size = New System.Drawing.Size(36, 36)
        Me.bb25.TabIndex = 599
        Me.bb25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb25.UseVisualStyleBackColor = True
        '
        'bb26
        '
        Me.bb26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb26.Image = CType(resources.GetObject("bb26.Image"), System.Drawing.Image)
        Me.bb26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb26.Location = New System.Drawing.Point(589, 157)
        Me.bb26.Margin = New System.Windows.Forms.Padding(2)
        Me.bb26.Name = "bb26"
        Me.bb26.Size = New System.Drawing.Size(36, 36)
        Me.bb26.TabIndex = 600
        Me.bb26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb26.UseVisualStyleBackColor = True
        '
        'bb27
        '
        Me.bb27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb27.Image = CType(resources.GetObject("bb27.Image"), System.Drawing.Image)
        Me.bb27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb27.Location = New System.Drawing.Point(554, 157)
        Me.bb27.Margin = New System.Windows.Forms.Padding(2)
        Me.bb27.Name = "bb27"
        Me.bb27.Size = New System.Drawing.Size(36, 36)
        Me.bb27.TabIndex = 601
        Me.bb27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb27.UseVisualStyleBackColor = True
        '
        'bb28
        '
        Me.bb28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb28.Image = CType(resources.GetObject("bb28.Image"), System.Drawing.Image)
        Me.bb28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb28.Location = New System.Drawing.Point(519, 157)
        Me.bb28.Margin = New System.Windows.Forms.Padding(2)
        Me.bb28.Name = "bb28"
        Me.bb28.Size = New System.Drawing.Size(36, 36)
        Me.bb28.TabIndex = 602
        Me.bb28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb28.UseVisualStyleBackColor = True
        '
        'bb29
        '
        Me.bb29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb29.Image = CType(resources.GetObject("bb29.Image"), System.Drawing.Image)
        Me.bb29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb29.Location = New System.Drawing.Point(484, 157)
        Me.bb29.Margin = New System.Windows.Forms.Padding(2)
        Me.bb29.Name = "bb29"
        Me.bb29.Size = New System.Drawing.Size(36, 36)
        Me.bb29.TabIndex = 603
        Me.bb29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb29.UseVisualStyleBackColor = True
        '
        'bb31
        '
        Me.bb31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb31.Image = CType(resources.GetObject("bb31.Image"), System.Drawing.Image)
        Me.bb31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb31.Location = New System.Drawing.Point(414, 157)
        Me.bb31.Margin = New System.Windows.Forms.Padding(2)
        Me.bb31.Name = "bb31"
        Me.bb31.Size = New System.Drawing.Size(36, 36)
        Me.bb31.TabIndex = 605
        Me.bb31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb31.UseVisualStyleBackColor = True
        '
        'bb30
        '
        Me.bb30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb30.Image = CType(resources.GetObject("bb30.Image"), System.Drawing.Image)
        Me.bb30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb30.Location = New System.Drawing.Point(449, 157)
        Me.bb30.Margin = New System.Windows.Forms.Padding(2)
        Me.bb30.Name = "bb30"
        Me.bb30.Size = New System.Drawing.Size(36, 36)
        Me.bb30.TabIndex = 604
        Me.bb30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb30.UseVisualStyleBackColor = True
        '
        'bb16
        '
        Me.bb16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.bb16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb16.Location = New System.Drawing.Point(659, 122)
        Me.bb16.Margin = New System.Windows.Forms.Padding(2)
        Me.bb16.Name = "bb16"
        Me.bb16.Size = New System.Drawing.Size(36, 36)
        Me.bb16.TabIndex = 590
        Me.bb16.Text = "16"
        Me.bb16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb16.UseVisualStyleBackColor = True
        '
        'bb17
        '
        Me.bb17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.bb17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb17.Location = New System.Drawing.Point(624, 122)
        Me.bb17.Margin = New System.Windows.Forms.Padding(2)
        Me.bb17.Name = "bb17"
        Me.bb17.Size = New System.Drawing.Size(36, 36)
        Me.bb17.TabIndex = 591
        Me.bb17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb17.UseVisualStyleBackColor = True
        '
        'bb18
        '
        Me.bb18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.bb18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb18.Location = New System.Drawing.Point(589, 122)
        Me.bb18.Margin = New System.Windows.Forms.Padding(2)
        Me.bb18.Name = "bb18"
        Me.bb18.Size = New System.Drawing.Size(36, 36)
        Me.bb18.TabIndex = 592
        Me.bb18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb18.UseVisualStyleBackColor = True
        '
        'bb19
        '
        Me.bb19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.bb19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb19.Location = New System.Drawing.Point(554, 122)
        Me.bb19.Margin = New System.Windows.Forms.Padding(2)
        Me.bb19.Name = "bb19"
        Me.bb19.Size = New System.Drawing.Size(36, 36)
        Me.bb19.TabIndex = 593
        Me.bb19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb19.UseVisualStyleBackColor = True
        '
        'bb20
        '
        Me.bb20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.bb20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb20.Location = New System.Drawing.Point(519, 122)
        Me.bb20.Margin = New System.Windows.Forms.Padding(2)
        Me.bb20.Name = "bb20"
        Me.bb20.Size = New System.Drawing.Size(36, 36)
        Me.bb20.TabIndex = 594
        Me.bb20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb20.UseVisualStyleBackColor = True
        '
        'bb21
        '
        Me.bb21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.bb21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb21.Location = New System.Drawing.Point(484, 122)
        Me.bb21.Margin = New System.Windows.Forms.Padding(2)
        Me.bb21.Name = "bb21"
        Me.bb21.Size = New System.Drawing.Size(36, 36)
        Me.bb21.TabIndex = 595
        Me.bb21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb21.UseVisualStyleBackColor = True
        '
        'bb23
        '
        Me.bb23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.bb23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb23.Location = New System.Drawing.Point(414, 122)
        Me.bb23.Margin = New System.Windows.Forms.Padding(2)
        Me.bb23.Name = "bb23"
        Me.bb23.Size = New System.Drawing.Size(36, 36)
        Me.bb23.TabIndex = 597
        Me.bb23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb23.UseVisualStyleBackColor = True
        '
        'bb22
        '
        Me.bb22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.bb22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb22.Location = New System.Drawing.Point(449, 122)
        Me.bb22.Margin = New System.Windows.Forms.Padding(2)
        Me.bb22.Name = "bb22"
        Me.bb22.Size = New System.Drawing.Size(36, 36)
        Me.bb22.TabIndex = 596
        Me.bb22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb22.UseVisualStyleBackColor = True
        '
        'bb8
        '
        Me.bb8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        Me.bb8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb8.Location = New System.Drawing.Point(659, 86)
        Me.bb8.Margin = New System.Windows.Forms.Padding(2)
        Me.bb8.Name = "bb8"
        Me.bb8.Size = New System.Drawing.Size(36, 36)
        Me.bb8.TabIndex = 582
        Me.bb8.Text = "8"
        Me.bb8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb8.UseVisualStyleBackColor = True
        '
        'bb9
        '
        Me.bb9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        Me.bb9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb9.Location = New System.Drawing.Point(624, 86)
        Me.bb9.Margin = New System.Windows.Forms.Padding(2)
        Me.bb9.Name = "bb9"
        Me.bb9.Size = New System.Drawing.Size(36, 36)
        Me.bb9.TabIndex = 583
        Me.bb9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb9.UseVisualStyleBackColor = True
        '
        'bb10
        '
        Me.bb10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.bb10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb10.Location = New System.Drawing.Point(589, 86)
        Me.bb10.Margin = New System.Windows.Forms.Padding(2)
        Me.bb10.Name = "bb10"
        Me.bb10.Size = New System.Drawing.Size(36, 36)
        Me.bb10.TabIndex = 584
        Me.bb10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb10.UseVisualStyleBackColor = True
        '
        'bb11
        '
        Me.bb11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        Me.bb11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb11.Location = New System.Drawing.Point(554, 86)
        Me.bb11.Margin = New System.Windows.Forms.Padding(2)
        Me.bb11.Name = "bb11"
        Me.bb11.Size = New System.Drawing.Size(36, 36)
        Me.bb11.TabIndex = 585
        Me.bb11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb11.UseVisualStyleBackColor = True
        '
        'bb12
        '
        Me.bb12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        Me.bb12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb12.Location = New System.Drawing.Point(519, 86)
        Me.bb12.Margin = New System.Windows.Forms.Padding(2)
        Me.bb12.Name = "bb12"
        Me.bb12.Size = New System.Drawing.Size(36, 36)
        Me.bb12.TabIndex = 586
        Me.bb12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb12.UseVisualStyleBackColor = True
        '
        'bb13
        '
        Me.bb13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        Me.bb13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb13.Location = New System.Drawing.Point(484, 86)
        Me.bb13.Margin = New System.Windows.Forms.Padding(2)
        Me.bb13.Name = "bb13"
        Me.bb13.Size = New System.Drawing.Size(36, 36)
        Me.bb13.TabIndex = 587
        Me.bb13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb13.UseVisualStyleBackColor = True
        '
        'bb15
        '
        Me.bb15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.bb15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb15.Location = New System.Drawing.Point(414, 86)
        Me.bb15.Margin = New System.Windows.Forms.Padding(2)
        Me.bb15.Name = "bb15"
        Me.bb15.Size = New System.Drawing.Size(36, 36)
        Me.bb15.TabIndex = 589
        Me.bb15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb15.UseVisualStyleBackColor = True
        '
        'bb14
        '
        Me.bb14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
        Me.bb14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb14.Location = New System.Drawing.Point(449, 86)
        Me.bb14.Margin = New System.Windows.Forms.Padding(2)
        Me.bb14.Name = "bb14"
        Me.bb14.Size = New System.Drawing.Size(36, 36)
        Me.bb14.TabIndex = 588
        Me.bb14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb14.UseVisualStyleBackColor = True
        '
        'bb0
        '
        Me.bb0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.bb0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb0.Location = New System.Drawing.Point(659, 51)
        Me.bb0.Margin = New System.Windows.Forms.Padding(2)
        Me.bb0.Name = "bb0"
        Me.bb0.Size = New System.Drawing.Size(36, 36)
        Me.bb0.TabIndex = 574
        Me.bb0.Text = "0"
        Me.bb0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb0.UseVisualStyleBackColor = True
        '
        'bb1
        '
        Me.bb1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        Me.bb1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb1.Location = New System.Drawing.Point(624, 51)
        Me.bb1.Margin = New System.Windows.Forms.Padding(2)
        Me.bb1.Name = "bb1"
        Me.bb1.Size = New System.Drawing.Size(36, 36)
        Me.bb1.TabIndex = 575
        Me.bb1.Text = "1"
        Me.bb1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb1.UseVisualStyleBackColor = True
        '
        'bb2
        '
        Me.bb2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.bb2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb2.Location = New System.Drawing.Point(589, 51)
        Me.bb2.Margin = New System.Windows.Forms.Padding(2)
        Me.bb2.Name = "bb2"
        Me.bb2.Size = New System.Drawing.Size(36, 36)
        Me.bb2.TabIndex = 576
        Me.bb2.Text = "2"
        Me.bb2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb2.UseVisualStyleBackColor = True
        '
        'bb3
        '
        Me.bb3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        Me.bb3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb3.Location = New System.Drawing.Point(554, 51)
        Me.bb3.Margin = New System.Windows.Forms.Padding(2)
        Me.bb3.Name = "bb3"
        Me.bb3.Size = New System.Drawing.Size(36, 36)
        Me.bb3.TabIndex = 577
        Me.bb3.Text = "3"
        Me.bb3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb3.UseVisualStyleBackColor = True
        '
        'bb4
        '
        Me.bb4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.bb4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb4.Location = New System.Drawing.Point(519, 51)
        Me.bb4.Margin = New System.Windows.Forms.Padding(2)
        Me.bb4.Name = "bb4"
        Me.bb4.Size = New System.Drawing.Size(36, 36)
        Me.bb4.TabIndex = 578
        Me.bb4.Text = "4"
        Me.bb4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb4.UseVisualStyleBackColor = True
        '
        'bb5
        '
        Me.bb5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        Me.bb5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb5.Location = New System.Drawing.Point(484, 51)
        Me.bb5.Margin = New System.Windows.Forms.Padding(2)
        Me.bb5.Name = "bb5"
        Me.bb5.Size = New System.Drawing.Size(36, 36)
        Me.bb5.TabIndex = 579
        Me.bb5.Text = "5"
        Me.bb5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb5.UseVisualStyleBackColor = True
        '
        'bb7
        '
        Me.bb7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.bb7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb7.Location = New System.Drawing.Point(414, 51)
        Me.bb7.Margin = New System.Windows.Forms.Padding(2)
        Me.bb7.Name = "bb7"
        Me.bb7.Size = New System.Drawing.Size(36, 36)
        Me.bb7.TabIndex = 581
        Me.bb7.Text = "7"
        Me.bb7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb7.UseVisualStyleBackColor = True
        '
        'bb6
        '
        Me.bb6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.bb6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb6.Location = New System.Drawing.Point(449, 51)
        Me.bb6.Margin = New System.Windows.Forms.Padding(2)
        Me.bb6.Name = "bb6"
        Me.bb6.Size = New System.Drawing.Size(36, 36)
        Me.bb6.TabIndex = 580
        Me.bb6.Text = "6"
        Me.bb6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb6.UseVisualStyleBackColor = True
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
        'btn120
        '
        Me.btn120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn120.Image = CType(resources.GetObject("btn120.Image"), System.Drawing.Image)
        Me.btn120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn120.Location = New System.Drawing.Point(264, 576)
        Me.btn120.Margin = New System.Windows.Forms.Padding(2)
        Me.btn120.Name = "btn120"
        Me.btn120.Size = New System.Drawing.Size(36, 36)
        Me.btn120.TabIndex = 565
        Me.btn120.Text = "120"
        Me.btn120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn120.UseVisualStyleBackColor = True
        '
        'btn121
        '
        Me.btn121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn121.Image = CType(resources.GetObject("btn121.Image"), System.Drawing.Image)
        Me.btn121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn121.Location = New System.Drawing.Point(229, 576)
        Me.btn121.Margin = New System.Windows.Forms.Padding(2)
        Me.btn121.Name = "btn121"
        Me.btn121.Size = New System.Drawing.Size(36, 36)
        Me.btn121.TabIndex = 566
        Me.btn121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn121.UseVisualStyleBackColor = True
        '
        'btn122
        '
        Me.btn122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn122.Image = CType(resources.GetObject("btn122.Image"), System.Drawing.Image)
        Me.btn122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn122.Location = New System.Drawing.Point(194, 576)
        Me.btn122.Margin = New System.Windows.Forms.Padding(2)
        Me.btn122.Name = "btn122"
        Me.btn122.Size = New System.Drawing.Size(36, 36)
        Me.btn122.TabIndex = 567
        Me.btn122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn122.UseVisualStyleBackColor = True
        '
        'btn123
        '
        Me.btn123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn123.Image = CType(resources.GetObject("btn123.Image"), System.Drawing.Image)
        Me.btn123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn123.Location = New System.Drawing.Point(159, 576)
        Me.btn123.Margin = New System.Windows.Forms.Padding(2)
        Me.btn123.Name = "btn123"
        Me.btn123.Size = New System.Drawing.Size(36, 36)
        Me.btn123.TabIndex = 568
        Me.btn123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn123.UseVisualStyleBackColor = True
        '
        'btn124
        '
        Me.btn124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn124.Image = CType(resources.GetObject("btn124.Image"), System.Drawing.Image)
        Me.btn124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn124.Location = New System.Drawing.Point(124, 576)
        Me.btn124.Margin = New System.Windows.Forms.Padding(2)
        Me.btn124.Name = "btn124"
        Me.btn124.Size = New System.Drawing.Size(36, 36)
        Me.btn124.TabIndex = 569
        Me.btn124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn124.UseVisualStyleBackColor = True
        '
        'btn125
        '
        Me.btn125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn125.Image = CType(resources.GetObject("btn125.Image"), System.Drawing.Image)
        Me.btn125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn125.Location = New System.Drawing.Point(89, 576)
        Me.btn125.Margin = New System.Windows.Forms.Padding(2)
        Me.btn125.Name = "btn125"
        Me.btn125.Size = New System.Drawing.Size(36, 36)
        Me.btn125.TabIndex = 570
        Me.btn125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn125.UseVisualStyleBackColor = True
        '
        'btn127
        '
        Me.btn127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn127.Image = CType(resources.GetObject("btn127.Image"), System.Drawing.Image)
        Me.btn127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn127.Location = New System.Drawing.Point(19, 576)
        Me.btn127.Margin = New System.Windows.Forms.Padding(2)
        Me.btn127.Name = "btn127"
        Me.btn127.Size = New System.Drawing.Size(36, 36)
        Me.btn127.TabIndex = 572
        Me.btn127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn127.UseVisualStyleBackColor = True
        '
        'btn126
        '
        Me.btn126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn126.Image = CType(resources.GetObject("btn126.Image"), System.Drawing.Image)
        Me.btn126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn126.Location = New System.Drawing.Point(54, 576)
        Me.btn126.Margin = New System.Windows.Forms.Padding(2)
        Me.btn126.Name = "btn126"
        Me.btn126.Size = New System.Drawing.Size(36, 36)
        Me.btn126.TabIndex = 571
        Me.btn126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn126.UseVisualStyleBackColor = True
        '
        'btn88
        '
        Me.btn88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn88.Image = CType(resources.GetObject("btn88.Image"), System.Drawing.Image)
        Me.btn88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn88.Location = New System.Drawing.Point(264, 436)
        Me.btn88.Margin = New System.Windows.Forms.Padding(2)
        Me.btn88.Name = "btn88"
        Me.btn88.Size = New System.Drawing.Size(36, 36)
        Me.btn88.TabIndex = 533
        Me.btn88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn88.UseVisualStyleBackColor = True
        '
        'btn89
        '
        Me.btn89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn89.Image = CType(resources.GetObject("btn89.Image"), System.Drawing.Image)
        Me.btn89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn89.Location = New System.Drawing.Point(229, 436)
        Me.btn89.Margin = New System.Windows.Forms.Padding(2)
        Me.btn89.Name = "btn89"
        Me.btn89.Size = New System.Drawing.Size(36, 36)
        Me.btn89.TabIndex = 534
        Me.btn89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn89.UseVisualStyleBackColor = True
        '
        'btn90
        '
        Me.btn90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn90.Image = CType(resources.GetObject("btn90.Image"), System.Drawing.Image)
        Me.btn90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn90.Location = New System.Drawing.Point(194, 436)
        Me.btn90.Margin = New System.Windows.Forms.Padding(2)
        Me.btn90.Name = "btn90"
        Me.btn90.Size = New System.Drawing.Size(36, 36)
        Me.btn90.TabIndex = 535
        Me.btn90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn90.UseVisualStyleBackColor = True
        '
        'btn91
        '
        Me.btn91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn91.Image = CType(resources.GetObject("btn91.Image"), System.Drawing.Image)
        Me.btn91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn91.Location = New System.Drawing.Point(159, 436)
        Me.btn91.Margin = New System.Windows.Forms.Padding(2)
        Me.btn91.Name = "btn91"
        Me.btn91.Size = New System.Drawing.Size(36, 36)
        Me.btn91.TabIndex = 536
        Me.btn91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn91.UseVisualStyleBackColor = True
        '
        'btn92
        '
        Me.btn92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn92.Image = CType(resources.GetObject("btn92.Image"), System.Drawing.Image)
        Me.btn92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn92.Location = New System.Drawing.Point(124, 436)
        Me.btn92.Margin = New System.Windows.Forms.Padding(2)
        Me.btn92.Name = "btn92"
        Me.btn92.Size = New System.Drawing.Size(36, 36)
        Me.btn92.TabIndex = 537
        Me.btn92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn92.UseVisualStyleBackColor = True
        '
        'btn93
        '
        Me.btn93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn93.Image = CType(resources.GetObject("btn93.Image"), System.Drawing.Image)
        Me.btn93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn93.Location = New System.Drawing.Point(89, 436)
        Me.btn93.Margin = New System.Windows.Forms.Padding(2)
        Me.btn93.Name = "btn93"
        Me.btn93.Size = New System.Drawing.Size(36, 36)
        Me.btn93.TabIndex = 538
        Me.btn93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn93.UseVisualStyleBackColor = True
        '
        'btn95
        '
        Me.btn95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn95.Image = CType(resources.GetObject("btn95.Image"), System.Drawing.Image)
        Me.btn95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn95.Location = New System.Drawing.Point(19, 436)
        Me.btn95.Margin = New System.Windows.Forms.Padding(2)
        Me.btn95.Name = "btn95"
        Me.btn95.Size = New System.Drawing.Size(36, 36)
        Me.btn95.TabIndex = 540
        Me.btn95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn95.UseVisualStyleBackColor = True
        '
        'btn94
        '
        Me.btn94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn94.Image = CType(resources.GetObject("btn94.Image"), System.Drawing.Image)
        Me.btn94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn94.Location = New System.Drawing.Point(54, 436)
        Me.btn94.Margin = New System.Windows.Forms.Padding(2)
        Me.btn94.Name = "btn94"
        Me.btn94.Size = New System.Drawing.Size(36, 36)
        Me.btn94.TabIndex = 539
        Me.btn94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn94.UseVisualStyleBackColor = True
        '
        'btn80
        '
        Me.btn80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn80.Image = CType(resources.GetObject("btn80.Image"), System.Drawing.Image)
        Me.btn80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn80.Location = New System.Drawing.Point(264, 401)
        Me.btn80.Margin = New System.Windows.Forms.Padding(2)
        Me.btn80.Name = "btn80"
        Me.btn80.Size = New System.Drawing.Size(36, 36)
        Me.btn80.TabIndex = 525
        Me.btn80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn80.UseVisualStyleBackColor = True
        '
        'btn81
        '
        Me.btn81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn81.Image = CType(resources.GetObject("btn81.Image"), System.Drawing.Image)
        Me.btn81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn81.Location = New System.Drawing.Point(229, 401)
        Me.btn81.Margin = New System.Windows.Forms.Padding(2)
        Me.btn81.Name = "btn81"
        Me.btn81.Size = New System.Drawing.Size(36, 36)
        Me.btn81.TabIndex = 526
        Me.btn81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn81.UseVisualStyleBackColor = True
        '
        'btn82
        '
        Me.btn82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn82.Image = CType(resources.GetObject("btn82.Image"), System.Drawing.Image)
        Me.btn82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn82.Location = New System.Drawing.Point(194, 401)
        Me.btn82.Margin = New System.Windows.Forms.Padding(2)
        Me.btn82.Name = "btn82"
        Me.btn82.Size = New System.Drawing.Size(36, 36)
        Me.btn82.TabIndex = 527
        Me.btn82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn82.UseVisualStyleBackColor = True
        '
        'btn83
        '
        Me.btn83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn83.Image = CType(resources.GetObject("btn83.Image"), System.Drawing.Image)
        Me.btn83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn83.Location = New System.Drawing.Point(159, 401)
        Me.btn83.Margin = New System.Windows.Forms.Padding(2)
        Me.btn83.Name = "btn83"
    End Sub
End Class
