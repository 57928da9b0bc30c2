Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn98.Location = New System.Drawing.Point(194, 471)
        Me.btn98.Margin = New System.Windows.Forms.Padding(2)
        Me.btn98.Name = "btn98"
        Me.btn98.Size = New System.Drawing.Size(36, 36)
        Me.btn98.TabIndex = 543
        Me.btn98.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn98.UseVisualStyleBackColor = True
        '
        'btn99
        '
        Me.btn99.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn99.Image = CType(resources.GetObject("btn99.Image"), System.Drawing.Image)
        Me.btn99.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn99.Location = New System.Drawing.Point(159, 471)
        Me.btn99.Margin = New System.Windows.Forms.Padding(2)
        Me.btn99.Name = "btn99"
        Me.btn99.Size = New System.Drawing.Size(36, 36)
        Me.btn99.TabIndex = 544
        Me.btn99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn99.UseVisualStyleBackColor = True
        '
        'btn100
        '
        Me.btn100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn100.Image = CType(resources.GetObject("btn100.Image"), System.Drawing.Image)
        Me.btn100.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn100.Location = New System.Drawing.Point(124, 471)
        Me.btn100.Margin = New System.Windows.Forms.Padding(2)
        Me.btn100.Name = "btn100"
        Me.btn100.Size = New System.Drawing.Size(36, 36)
        Me.btn100.TabIndex = 545
        Me.btn100.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn100.UseVisualStyleBackColor = True
        '
        'btn101
        '
        Me.btn101.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn101.Image = CType(resources.GetObject("btn101.Image"), System.Drawing.Image)
        Me.btn101.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn101.Location = New System.Drawing.Point(89, 471)
        Me.btn101.Margin = New System.Windows.Forms.Padding(2)
        Me.btn101.Name = "btn101"
        Me.btn101.Size = New System.Drawing.Size(36, 36)
        Me.btn101.TabIndex = 546
        Me.btn101.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn101.UseVisualStyleBackColor = True
        '
        'btn103
        '
        Me.btn103.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn103.Image = CType(resources.GetObject("btn103.Image"), System.Drawing.Image)
        Me.btn103.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn103.Location = New System.Drawing.Point(19, 471)
        Me.btn103.Margin = New System.Windows.Forms.Padding(2)
        Me.btn103.Name = "btn103"
        Me.btn103.Size = New System.Drawing.Size(36, 36)
        Me.btn103.TabIndex = 548
        Me.btn103.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn103.UseVisualStyleBackColor = True
        '
        'btn102
        '
        Me.btn102.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn102.Image = CType(resources.GetObject("btn102.Image"), System.Drawing.Image)
        Me.btn102.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn102.Location = New System.Drawing.Point(54, 471)
        Me.btn102.Margin = New System.Windows.Forms.Padding(2)
        Me.btn102.Name = "btn102"
        Me.btn102.Size = New System.Drawing.Size(36, 36)
        Me.btn102.TabIndex = 547
        Me.btn102.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn102.UseVisualStyleBackColor = True
        '
        'btn24
        '
        Me.btn24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn24.Image = CType(resources.GetObject("btn24.Image"), System.Drawing.Image)
        Me.btn24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn24.Location = New System.Drawing.Point(290, 156)
        Me.btn24.Margin = New System.Windows.Forms.Padding(2)
        Me.btn24.Name = "btn24"
        Me.btn24.Size = New System.Drawing.Size(36, 36)
        Me.btn24.TabIndex = 469
        Me.btn24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn24.UseVisualStyleBackColor = True
        '
        'btn25
        '
        Me.btn25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn25.Image = CType(resources.GetObject("btn25.Image"), System.Drawing.Image)
        Me.btn25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn25.Location = New System.Drawing.Point(255, 156)
        Me.btn25.Margin = New System.Windows.Forms.Padding(2)
        Me.btn25.Name = "btn25"
        Me.btn25.Size = New System.Drawing.Size(36, 36)
        Me.btn25.TabIndex = 470
        Me.btn25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn25.UseVisualStyleBackColor = True
        '
        'btn26
        '
        Me.btn26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn26.Image = CType(resources.GetObject("btn26.Image"), System.Drawing.Image)
        Me.btn26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn26.Location = New System.Drawing.Point(220, 156)
        Me.btn26.Margin = New System.Windows.Forms.Padding(2)
        Me.btn26.Name = "btn26"
        Me.btn26.Size = New System.Drawing.Size(36, 36)
        Me.btn26.TabIndex = 471
        Me.btn26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn26.UseVisualStyleBackColor = True
        '
        'btn27
        '
        Me.btn27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn27.Image = CType(resources.GetObject("btn27.Image"), System.Drawing.Image)
        Me.btn27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn27.Location = New System.Drawing.Point(185, 156)
        Me.btn27.Margin = New System.Windows.Forms.Padding(2)
        Me.btn27.Name = "btn27"
        Me.btn27.Size = New System.Drawing.Size(36, 36)
        Me.btn27.TabIndex = 472
        Me.btn27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn27.UseVisualStyleBackColor = True
        '
        'btn28
        '
        Me.btn28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn28.Image = CType(resources.GetObject("btn28.Image"), System.Drawing.Image)
        Me.btn28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn28.Location = New System.Drawing.Point(150, 156)
        Me.btn28.Margin = New System.Windows.Forms.Padding(2)
        Me.btn28.Name = "btn28"
        Me.btn28.Size = New System.Drawing.Size(36, 36)
        Me.btn28.TabIndex = 473
        Me.btn28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn28.UseVisualStyleBackColor = True
        '
        'btn29
        '
        Me.btn29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn29.Image = CType(resources.GetObject("btn29.Image"), System.Drawing.Image)
        Me.btn29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn29.Location = New System.Drawing.Point(115, 156)
        Me.btn29.Margin = New System.Windows.Forms.Padding(2)
        Me.btn29.Name = "btn29"
        Me.btn29.Size = New System.Drawing.Size(36, 36)
        Me.btn29.TabIndex = 474
        Me.btn29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn29.UseVisualStyleBackColor = True
        '
        'btn31
        '
        Me.btn31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn31.Image = CType(resources.GetObject("btn31.Image"), System.Drawing.Image)
        Me.btn31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn31.Location = New System.Drawing.Point(45, 156)
        Me.btn31.Margin = New System.Windows.Forms.Padding(2)
        Me.btn31.Name = "btn31"
        Me.btn31.Size = New System.Drawing.Size(36, 36)
        Me.btn31.TabIndex = 476
        Me.btn31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn31.UseVisualStyleBackColor = True
        '
        'btn30
        '
        Me.btn30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn30.Image = CType(resources.GetObject("btn30.Image"), System.Drawing.Image)
        Me.btn30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn30.Location = New System.Drawing.Point(80, 156)
        Me.btn30.Margin = New System.Windows.Forms.Padding(2)
        Me.btn30.Name = "btn30"
        Me.btn30.Size = New System.Drawing.Size(36, 36)
        Me.btn30.TabIndex = 475
        Me.btn30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn30.UseVisualStyleBackColor = True
        '
        'btn16
        '
        Me.btn16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn16.Image = CType(resources.GetObject("btn16.Image"), System.Drawing.Image)
        Me.btn16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn16.Location = New System.Drawing.Point(290, 121)
        Me.btn16.Margin = New System.Windows.Forms.Padding(2)
        Me.btn16.Name = "btn16"
        Me.btn16.Size = New System.Drawing.Size(36, 36)
        Me.btn16.TabIndex = 461
        Me.btn16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn16.UseVisualStyleBackColor = True
        '
        'btn17
        '
        Me.btn17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn17.Image = CType(resources.GetObject("btn17.Image"), System.Drawing.Image)
        Me.btn17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn17.Location = New System.Drawing.Point(255, 121)
        Me.btn17.Margin = New System.Windows.Forms.Padding(2)
        Me.btn17.Name = "btn17"
        Me.btn17.Size = New System.Drawing.Size(36, 36)
        Me.btn17.TabIndex = 462
        Me.btn17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn17.UseVisualStyleBackColor = True
        '
        'btn18
        '
        Me.btn18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn18.Image = CType(resources.GetObject("btn18.Image"), System.Drawing.Image)
        Me.btn18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn18.Location = New System.Drawing.Point(220, 121)
        Me.btn18.Margin = New System.Windows.Forms.Padding(2)
        Me.btn18.Name = "btn18"
        Me.btn18.Size = New System.Drawing.Size(36, 36)
        Me.btn18.TabIndex = 463
        Me.btn18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn18.UseVisualStyleBackColor = True
        '
        'btn19
        '
        Me.btn19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn19.Image = CType(resources.GetObject("btn19.Image"), System.Drawing.Image)
        Me.btn19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn19.Location = New System.Drawing.Point(185, 121)
        Me.btn19.Margin = New System.Windows.Forms.Padding(2)
        Me.btn19.Name = "btn19"
        Me.btn19.Size = New System.Drawing.Size(36, 36)
        Me.btn19.TabIndex = 464
        Me.btn19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn19.UseVisualStyleBackColor = True
        '
        'btn20
        '
        Me.btn20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn20.Image = CType(resources.GetObject("btn20.Image"), System.Drawing.Image)
        Me.btn20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn20.Location = New System.Drawing.Point(150, 121)
        Me.btn20.Margin = New System.Windows.Forms.Padding(2)
        Me.btn20.Name = "btn20"
        Me.btn20.Size = New System.Drawing.Size(36, 36)
        Me.btn20.TabIndex = 465
        Me.btn20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn20.UseVisualStyleBackColor = True
        '
        'btn21
        '
        Me.btn21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn21.Image = CType(resources.GetObject("btn21.Image"), System.Drawing.Image)
        Me.btn21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn21.Location = New System.Drawing.Point(115, 121)
        Me.btn21.Margin = New System.Windows.Forms.Padding(2)
        Me.btn21.Name = "btn21"
        Me.btn21.Size = New System.Drawing.Size(36, 36)
        Me.btn21.TabIndex = 466
        Me.btn21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn21.UseVisualStyleBackColor = True
        '
        'btn23
        '
        Me.btn23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn23.Image = CType(resources.GetObject("btn23.Image"), System.Drawing.Image)
        Me.btn23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn23.Location = New System.Drawing.Point(45, 121)
        Me.btn23.Margin = New System.Windows.Forms.Padding(2)
        Me.btn23.Name = "btn23"
        Me.btn23.Size = New System.Drawing.Size(36, 36)
        Me.btn23.TabIndex = 468
        Me.btn23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn23.UseVisualStyleBackColor = True
        '
        'btn22
        '
        Me.btn22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn22.Image = CType(resources.GetObject("btn22.Image"), System.Drawing.Image)
        Me.btn22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn22.Location = New System.Drawing.Point(80, 121)
        Me.btn22.Margin = New System.Windows.Forms.Padding(2)
        Me.btn22.Name = "btn22"
        Me.btn22.Size = New System.Drawing.Size(36, 36)
        Me.btn22.TabIndex = 467
        Me.btn22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn22.UseVisualStyleBackColor = True
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Image = CType(resources.GetObject("btn8.Image"), System.Drawing.Image)
        Me.btn8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn8.Location = New System.Drawing.Point(290, 86)
        Me.btn8.Margin = New System.Windows.Forms.Padding(2)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(36, 36)
        Me.btn8.TabIndex = 453
        Me.btn8.Text = "8"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn8.UseVisualStyleBackColor = True
        '
        'btn9
        '
        Me.btn9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Image = CType(resources.GetObject("btn9.Image"), System.Drawing.Image)
        Me.btn9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn9.Location = New System.Drawing.Point(255, 86)
        Me.btn9.Margin = New System.Windows.Forms.Padding(2)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(36, 36)
        Me.btn9.TabIndex = 454
        Me.btn9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn9.UseVisualStyleBackColor = True
        '
        'btn10
        '
        Me.btn10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn10.Image = CType(resources.GetObject("btn10.Image"), System.Drawing.Image)
        Me.btn10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn10.Location = New System.Drawing.Point(220, 86)
        Me.btn10.Margin = New System.Windows.Forms.Padding(2)
        Me.btn10.Name = "btn10"
        Me.btn10.Size = New System.Drawing.Size(36, 36)
        Me.btn10.TabIndex = 455
        Me.btn10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn10.UseVisualStyleBackColor = True
        '
        'btn11
        '
        Me.btn11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn11.Image = CType(resources.GetObject("btn11.Image"), System.Drawing.Image)
        Me.btn11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn11.Location = New System.Drawing.Point(185, 86)
        Me.btn11.Margin = New System.Windows.Forms.Padding(2)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(36, 36)
        Me.btn11.TabIndex = 456
        Me.btn11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn11.UseVisualStyleBackColor = True
        '
        'btn12
        '
        Me.btn12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn12.Image = CType(resources.GetObject("btn12.Image"), System.Drawing.Image)
        Me.btn12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn12.Location = New System.Drawing.Point(150, 86)
        Me.btn12.Margin = New System.Windows.Forms.Padding(2)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(36, 36)
        Me.btn12.TabIndex = 457
        Me.btn12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn12.UseVisualStyleBackColor = True
        '
        'btn13
        '
        Me.btn13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn13.Image = CType(resources.GetObject("btn13.Image"), System.Drawing.Image)
        Me.btn13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn13.Location = New System.Drawing.Point(115, 86)
        Me.btn13.Margin = New System.Windows.Forms.Padding(2)
        Me.btn13.Name = "btn13"
        Me.btn13.Size = New System.Drawing.Size(36, 36)
        Me.btn13.TabIndex = 458
        Me.btn13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn13.UseVisualStyleBackColor = True
        '
        'btn15
        '
        Me.btn15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn15.Image = CType(resources.GetObject("btn15.Image"), System.Drawing.Image)
        Me.btn15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn15.Location = New System.Drawing.Point(45, 86)
        Me.btn15.Margin = New System.Windows.Forms.Padding(2)
        Me.btn15.Name = "btn15"
        Me.btn15.Size = New System.Drawing.Size(36, 36)
        Me.btn15.TabIndex = 460
        Me.btn15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn15.UseVisualStyleBackColor = True
        '
        'btn14
        '
        Me.btn14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn14.Image = CType(resources.GetObject("btn14.Image"), System.Drawing.Image)
        Me.btn14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn14.Location = New System.Drawing.Point(80, 86)
        Me.btn14.Margin = New System.Windows.Forms.Padding(2)
        Me.btn14.Name = "btn14"
        Me.btn14.Size = New System.Drawing.Size(36, 36)
        Me.btn14.TabIndex = 459
        Me.btn14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn14.UseVisualStyleBackColor = True
        '
        'btn0
        '
        Me.btn0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Image = CType(resources.GetObject("btn0.Image"), System.Drawing.Image)
        Me.btn0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn0.Location = New System.Drawing.Point(290, 51)
        Me.btn0.Margin = New System.Windows.Forms.Padding(2)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(36, 36)
        Me.btn0.TabIndex = 445
        Me.btn0.Text = "0"
        Me.btn0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Image = CType(resources.GetObject("btn1.Image"), System.Drawing.Image)
        Me.btn1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn1.Location = New System.Drawing.Point(255, 51)
        Me.btn1.Margin = New System.Windows.Forms.Padding(2)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(36, 36)
        Me.btn1.TabIndex = 446
        Me.btn1.Text = "1"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Image = CType(resources.GetObject("btn2.Image"), System.Drawing.Image)
        Me.btn2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn2.Location = New System.Drawing.Point(220, 51)
        Me.btn2.Margin = New System.Windows.Forms.Padding(2)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(36, 36)
        Me.btn2.TabIndex = 447
        Me.btn2.Text = "2"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Image = CType(resources.GetObject("btn3.Image"), System.Drawing.Image)
        Me.btn3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn3.Location = New System.Drawing.Point(185, 51)
        Me.btn3.Margin = New System.Windows.Forms.Padding(2)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(36, 36)
        Me.btn3.TabIndex = 448
        Me.btn3.Text = "3"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Image = CType(resources.GetObject("btn4.Image"), System.Drawing.Image)
        Me.btn4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn4.Location = New System.Drawing.Point(150, 51)
        Me.btn4.Margin = New System.Windows.Forms.Padding(2)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(36, 36)
        Me.btn4.TabIndex = 449
        Me.btn4.Text = "4"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn4.UseVisualStyleBackColor = True
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Image = CType(resources.GetObject("btn5.Image"), System.Drawing.Image)
        Me.btn5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn5.Location = New System.Drawing.Point(115, 51)
        Me.btn5.Margin = New System.Windows.Forms.Padding(2)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(36, 36)
        Me.btn5.TabIndex = 450
        Me.btn5.Text = "5"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn5.UseVisualStyleBackColor = True
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Image = CType(resources.GetObject("btn7.Image"), System.Drawing.Image)
        Me.btn7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn7.Location = New System.Drawing.Point(45, 51)
        Me.btn7.Margin = New System.Windows.Forms.Padding(2)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(36, 36)
        Me.btn7.TabIndex = 452
        Me.btn7.Text = "7"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn7.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Image = CType(resources.GetObject("btn6.Image"), System.Drawing.Image)
        Me.btn6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn6.Location = New System.Drawing.Point(80, 51)
        Me.btn6.Margin = New System.Windows.Forms.Padding(2)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(36, 36)
        Me.btn6.TabIndex = 451
        Me.btn6.Text = "6"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn6.UseVisualStyleBackColor = True
        '
        'TabAnalog
        '
        Me.TabAnalog.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TabAnalog.Controls.Add(Me.SSTabAnalog)
        Me.TabAnalog.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalog.Name = "TabAnalog"
        Me.TabAnalog.Size = New System.Drawing.Size(908, 592)
        Me.TabAnalog.TabIndex = 2
        Me.TabAnalog.Text = "Analog"
        '
        'SSTabAnalog
        '
        Me.SSTabAnalog.Controls.Add(Me.TabAnalogAM)
        Me.SSTabAnalog.Controls.Add(Me.TabAnalogKAM)
        Me.SSTabAnalog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabAnalog.Location = New System.Drawing.Point(6, 6)
        Me.SSTabAnalog.Name = "SSTabAnalog"
        Me.SSTabAnalog.SelectedIndex = 0
        Me.SSTabAnalog.Size = New System.Drawing.Size(856, 487)
        Me.SSTabAnalog.TabIndex = 1
        '
        'TabAnalogAM
        '
        Me.TabAnalogAM.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalogAM.Controls.Add(Me.cboAnalogMemory)
        Me.TabAnalogAM.Controls.Add(Me.lblPromptAM)
        Me.TabAnalogAM.Controls.Add(Me.GridAMData)
        Me.TabAnalogAM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabAnalogAM.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalogAM.Name = "TabAnalogAM"
        Me.TabAnalogAM.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAnalogAM.Size = New System.Drawing.Size(848, 459)
        Me.TabAnalogAM.TabIndex = 0
        Me.TabAnalogAM.Text = "AM"
        '
        'cboAnalogMemory
        '
        Me.cboAnalogMemory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAnalogMemory.FormattingEnabled = True
        Me.cboAnalogMemory.Items.AddRange(New Object() {"Auxiliary memory AM0 ~ AM127", "Auxiliary memory AM128 ~ AM255", "Auxiliary memory AM256 ~ AM383", "Auxiliary memory AM384 ~ AM511", "Auxiliary memory AM512 ~ AM639", "Auxiliary memory AM640 ~ AM767", "Auxiliary memory AM768 ~ AM895", "Auxiliary memory AM896 ~ AM1023", "Auxiliary memory AM1024 ~ AM1151", "Auxiliary memory AM1152 ~ AM1279", "Auxiliary memory AM1280 ~ AM1407", "Auxiliary memory AM1408 ~ AM1535", "Auxiliary memory AM1536 ~ AM1663", "Auxiliary memory AM1664 ~ AM1791", "Auxiliary memory AM1792 ~ AM1919", "Auxiliary memory AM1920 ~ AM2047"})
        Me.cboAnalogMemory.Location = New System.Drawing.Point(245, 10)
        Me.cboAnalogMemory.Name = "cboAnalogMemory"
        Me.cboAnalogMemory.Size = New System.Drawing.Size(221, 23)
        Me.cboAnalogMemory.TabIndex = 574
        Me.cboAnalogMemory.Text = "Auxiliary memory AM0 ~ AM127"
        '
        'lblPromptAM
        '
        Me.lblPromptAM.AutoSize = True
        Me.lblPromptAM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPromptAM.ForeColor = System.Drawing.Color.Blue
        Me.lblPromptAM.Location = New System.Drawing.Point(16, 13)
        Me.lblPromptAM.Name = "lblPromptAM"
        Me.lblPromptAM.Size = New System.Drawing.Size(212, 15)
        Me.lblPromptAM.TabIndex = 4
        Me.lblPromptAM.Text = "Double clicking a cell to change value"
        '
        'GridAMData
        '
        Me.GridAMData.AllowUserToAddRows = False
        Me.GridAMData.AllowUserToDeleteRows = False
        Me.GridAMData.AllowUserToResizeRows = False
        Me.GridAMData.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridAMData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridAMData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridAMData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn33, Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39, Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45, Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48})
        Me.GridAMData.Location = New System.Drawing.Point(16, 40)
        Me.GridAMData.MultiSelect = False
        Me.GridAMData.Name = "GridAMData"
        Me.GridAMData.ReadOnly = True
        Me.GridAMData.RowHeadersVisible = False
        Me.GridAMData.RowTemplate.Height = 20
        Me.GridAMData.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridAMData.Size = New System.Drawing.Size(763, 391)
        Me.GridAMData.TabIndex = 3
        '
        'DataGridViewTextBoxColumn33
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn33.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        Me.DataGridViewTextBoxColumn33.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn33.Width = 45
        '
        'DataGridViewTextBoxColumn34
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn34.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        Me.DataGridViewTextBoxColumn34.ReadOnly = True
        Me.DataGridViewTextBoxColumn34.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn34.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn34.Width = 50
        '
        'DataGridViewTextBoxColumn35
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn35.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        Me.DataGridViewTextBoxColumn35.ReadOnly = True
        Me.DataGridViewTextBoxColumn35.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn35.Width = 45
        '
        'DataGridViewTextBoxColumn36
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn36.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        Me.DataGridViewTextBoxColumn36.ReadOnly = True
        Me.DataGridViewTextBoxColumn36.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn36.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn36.Width = 50
        '
        'DataGridViewTextBoxColumn37
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn37.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        Me.DataGridViewTextBoxColumn37.ReadOnly = True
        Me.DataGridViewTextBoxColumn37.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn37.Width = 45
        '
        'DataGridViewTextBoxColumn38
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn38.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        Me.DataGridViewTextBoxColumn38.ReadOnly = True
        Me.DataGridViewTextBoxColumn38.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn38.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn38.Width = 50
        '
        'DataGridViewTextBoxColumn39
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn39.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        Me.DataGridViewTextBoxColumn39.ReadOnly = True
        Me.DataGridViewTextBoxColumn39.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn39.Width = 45
        '
        'DataGridViewTextBoxColumn40
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn40.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        Me.DataGridViewTextBoxColumn40.ReadOnly = True
        Me.DataGridViewTextBoxColumn40.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn40.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn40.Width = 50
        '
        'DataGridViewTextBoxColumn41
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn41.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        Me.DataGridViewTextBoxColumn41.ReadOnly = True
        Me.DataGridViewTextBoxColumn41.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn41.Width = 45
        '
        'DataGridViewTextBoxColumn42
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn42.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        Me.DataGridViewTextBoxColumn42.ReadOnly = True
        Me.DataGridViewTextBoxColumn42.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn42.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn42.Width = 50
        '
        'DataGridViewTextBoxColumn43
        '
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn43.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewTextBoxColumn43.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        Me.DataGridViewTextBoxColumn43.ReadOnly = True
        Me.DataGridViewTextBoxColumn43.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn43.Width = 45
        '
        'DataGridViewTextBoxColumn44
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn44.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn44.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        Me.DataGridViewTextBoxColumn44.ReadOnly = True
        Me.DataGridViewTextBoxColumn44.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn44.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn44.Width = 50
        '
        'DataGridViewTextBoxColumn45
        '
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn45.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        Me.DataGridViewTextBoxColumn45.ReadOnly = True
        Me.DataGridViewTextBoxColumn45.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn45.Width = 45
        '
        'DataGridViewTextBoxColumn46
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn46.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        Me.DataGridViewTextBoxColumn46.ReadOnly = True
        Me.DataGridViewTextBoxColumn46.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn46.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn46.Width = 50
        '
        'DataGridViewTextBoxColumn47
        '
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn47.DefaultCellStyle = DataGridViewCellStyle16
        Me.DataGridViewTextBoxColumn47.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.ReadOnly = True
        Me.DataGridViewTextBoxColumn47.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn47.Width = 45
        '
        'DataGridViewTextBoxColumn48
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn48.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn48.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        Me.DataGridViewTextBoxColumn48.ReadOnly = True
        Me.DataGridViewTextBoxColumn48.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn48.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn48.Width = 50
        '
        'TabAnalogKAM
        '
        Me.TabAnalogKAM.BackColor = System.Drawing.SystemColors.Control
        Me.TabAnalogKAM.Controls.Add(Me.lblPromptKAM)
        Me.TabAnalogKAM.Controls.Add(Me.GridKAMData)
        Me.TabAnalogKAM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabAnalogKAM.Location = New System.Drawing.Point(4, 24)
        Me.TabAnalogKAM.Name = "TabAnalogKAM"
        Me.TabAnalogKAM.Size = New System.Drawing.Size(848, 459)
        Me.TabAnalogKAM.TabIndex = 2
        Me.TabAnalogKAM.Text = "KAM"
        '
        'lblPromptKAM
        '
        Me.lblPromptKAM.AutoSize = True
        Me.lblPromptKAM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblPromptKAM.ForeColor = System.Drawing.Color.Blue
        Me.lblPromptKAM.Location = New System.Drawing.Point(16, 13)
        Me.lblPromptKAM.Name = "lblPromptKAM"
        Me.lblPromptKAM.Size = New System.Drawing.Size(212, 15)
        Me.lblPromptKAM.TabIndex = 6
        Me.lblPromptKAM.Text = "Double clicking a cell to change value"
        '
        'GridKAMData
        '
        Me.GridKAMData.AllowUserToAddRows = False
        Me.GridKAMData.AllowUserToDeleteRows = False
        Me.GridKAMData.AllowUserToResizeRows = False
        Me.GridKAMData.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridKAMData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.GridKAMData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridKAMData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16})
        Me.GridKAMData.Location = New System.Drawing.Point(16, 40)
        Me.GridKAMData.MultiSelect = False
        Me.GridKAMData.Name = "GridKAMData"
        Me.GridKAMData.ReadOnly = True
        Me.GridKAMData.RowHeadersVisible = False
        Me.GridKAMData.RowTemplate.Height = 20
        Me.GridKAMData.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridKAMData.Size = New System.Drawing.Size(763, 391)
        Me.GridKAMData.TabIndex = 5
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn1.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 45
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewTextBoxColumn2.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 50
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle21
        Me.DataGridViewTextBoxColumn3.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 45
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle22
        Me.DataGridViewTextBoxColumn4.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle23
        Me.DataGridViewTextBoxColumn5.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 45
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle24
        Me.DataGridViewTextBoxColumn6.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn7.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 45
        '
        'DataGridViewTextBoxColumn8
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewTextBoxColumn8.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 50
        '
        'DataGridViewTextBoxColumn9
        '
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle27
        Me.DataGridViewTextBoxColumn9.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Width = 45
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle28
        Me.DataGridViewTextBoxColumn10.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 50
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle29
    End Sub

End Class
