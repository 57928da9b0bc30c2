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
        Me.Button982.Location = New System.Drawing.Point(194, 471)
        Me.Button982.Margin = New System.Windows.Forms.Padding(2)
        Me.Button982.Name = "btn98"
        Me.Button982.Size = New System.Drawing.Size(36, 36)
        Me.Button982.TabIndex = 543
        Me.Button982.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button982.UseVisualStyleBackColor = True
        '
        'Button992
        '
        Me.Button992.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button992.Image = CType(resources.GetObject("btn99.Image"), System.Drawing.Image)
        Me.Button992.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button992.Location = New System.Drawing.Point(159, 471)
        Me.Button992.Margin = New System.Windows.Forms.Padding(2)
        Me.Button992.Name = "btn99"
        Me.Button992.Size = New System.Drawing.Size(36, 36)
        Me.Button992.TabIndex = 544
        Me.Button992.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button992.UseVisualStyleBackColor = True
        '
        'Button1002
        '
        Me.Button1002.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1002.Image = CType(resources.GetObject("btn100.Image"), System.Drawing.Image)
        Me.Button1002.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1002.Location = New System.Drawing.Point(124, 471)
        Me.Button1002.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1002.Name = "btn100"
        Me.Button1002.Size = New System.Drawing.Size(36, 36)
        Me.Button1002.TabIndex = 545
        Me.Button1002.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1002.UseVisualStyleBackColor = True
        '
        'Button1012
        '
        Me.Button1012.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1012.Image = CType(resources.GetObject("btn101.Image"), System.Drawing.Image)
        Me.Button1012.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1012.Location = New System.Drawing.Point(89, 471)
        Me.Button1012.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1012.Name = "btn101"
        Me.Button1012.Size = New System.Drawing.Size(36, 36)
        Me.Button1012.TabIndex = 546
        Me.Button1012.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1012.UseVisualStyleBackColor = True
        '
        'Button1032
        '
        Me.Button1032.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1032.Image = CType(resources.GetObject("btn103.Image"), System.Drawing.Image)
        Me.Button1032.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1032.Location = New System.Drawing.Point(19, 471)
        Me.Button1032.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1032.Name = "btn103"
        Me.Button1032.Size = New System.Drawing.Size(36, 36)
        Me.Button1032.TabIndex = 548
        Me.Button1032.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1032.UseVisualStyleBackColor = True
        '
        'Button1022
        '
        Me.Button1022.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1022.Image = CType(resources.GetObject("btn102.Image"), System.Drawing.Image)
        Me.Button1022.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1022.Location = New System.Drawing.Point(54, 471)
        Me.Button1022.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1022.Name = "btn102"
        Me.Button1022.Size = New System.Drawing.Size(36, 36)
        Me.Button1022.TabIndex = 547
        Me.Button1022.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1022.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Image = CType(resources.GetObject("btn24.Image"), System.Drawing.Image)
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button24.Location = New System.Drawing.Point(290, 156)
        Me.Button24.Margin = New System.Windows.Forms.Padding(2)
        Me.Button24.Name = "btn24"
        Me.Button24.Size = New System.Drawing.Size(36, 36)
        Me.Button24.TabIndex = 469
        Me.Button24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Image = CType(resources.GetObject("btn25.Image"), System.Drawing.Image)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button25.Location = New System.Drawing.Point(255, 156)
        Me.Button25.Margin = New System.Windows.Forms.Padding(2)
        Me.Button25.Name = "btn25"
        Me.Button25.Size = New System.Drawing.Size(36, 36)
        Me.Button25.TabIndex = 470
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Image = CType(resources.GetObject("btn26.Image"), System.Drawing.Image)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button26.Location = New System.Drawing.Point(220, 156)
        Me.Button26.Margin = New System.Windows.Forms.Padding(2)
        Me.Button26.Name = "btn26"
        Me.Button26.Size = New System.Drawing.Size(36, 36)
        Me.Button26.TabIndex = 471
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Image = CType(resources.GetObject("btn27.Image"), System.Drawing.Image)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.Location = New System.Drawing.Point(185, 156)
        Me.Button27.Margin = New System.Windows.Forms.Padding(2)
        Me.Button27.Name = "btn27"
        Me.Button27.Size = New System.Drawing.Size(36, 36)
        Me.Button27.TabIndex = 472
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Image = CType(resources.GetObject("btn28.Image"), System.Drawing.Image)
        Me.Button28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button28.Location = New System.Drawing.Point(150, 156)
        Me.Button28.Margin = New System.Windows.Forms.Padding(2)
        Me.Button28.Name = "btn28"
        Me.Button28.Size = New System.Drawing.Size(36, 36)
        Me.Button28.TabIndex = 473
        Me.Button28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Image = CType(resources.GetObject("btn29.Image"), System.Drawing.Image)
        Me.Button29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button29.Location = New System.Drawing.Point(115, 156)
        Me.Button29.Margin = New System.Windows.Forms.Padding(2)
        Me.Button29.Name = "btn29"
        Me.Button29.Size = New System.Drawing.Size(36, 36)
        Me.Button29.TabIndex = 474
        Me.Button29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Image = CType(resources.GetObject("btn31.Image"), System.Drawing.Image)
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button31.Location = New System.Drawing.Point(45, 156)
        Me.Button31.Margin = New System.Windows.Forms.Padding(2)
        Me.Button31.Name = "btn31"
        Me.Button31.Size = New System.Drawing.Size(36, 36)
        Me.Button31.TabIndex = 476
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Image = CType(resources.GetObject("btn30.Image"), System.Drawing.Image)
        Me.Button30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button30.Location = New System.Drawing.Point(80, 156)
        Me.Button30.Margin = New System.Windows.Forms.Padding(2)
        Me.Button30.Name = "btn30"
        Me.Button30.Size = New System.Drawing.Size(36, 36)
        Me.Button30.TabIndex = 475
        Me.Button30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Image = CType(resources.GetObject("btn16.Image"), System.Drawing.Image)
        Me.Button16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button16.Location = New System.Drawing.Point(290, 121)
        Me.Button16.Margin = New System.Windows.Forms.Padding(2)
        Me.Button16.Name = "btn16"
        Me.Button16.Size = New System.Drawing.Size(36, 36)
        Me.Button16.TabIndex = 461
        Me.Button16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Image = CType(resources.GetObject("btn17.Image"), System.Drawing.Image)
        Me.Button17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button17.Location = New System.Drawing.Point(255, 121)
        Me.Button17.Margin = New System.Windows.Forms.Padding(2)
        Me.Button17.Name = "btn17"
        Me.Button17.Size = New System.Drawing.Size(36, 36)
        Me.Button17.TabIndex = 462
        Me.Button17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Image = CType(resources.GetObject("btn18.Image"), System.Drawing.Image)
        Me.Button18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button18.Location = New System.Drawing.Point(220, 121)
        Me.Button18.Margin = New System.Windows.Forms.Padding(2)
        Me.Button18.Name = "btn18"
        Me.Button18.Size = New System.Drawing.Size(36, 36)
        Me.Button18.TabIndex = 463
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Image = CType(resources.GetObject("btn19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button19.Location = New System.Drawing.Point(185, 121)
        Me.Button19.Margin = New System.Windows.Forms.Padding(2)
        Me.Button19.Name = "btn19"
        Me.Button19.Size = New System.Drawing.Size(36, 36)
        Me.Button19.TabIndex = 464
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("btn20.Image"), System.Drawing.Image)
        Me.Button20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button20.Location = New System.Drawing.Point(150, 121)
        Me.Button20.Margin = New System.Windows.Forms.Padding(2)
        Me.Button20.Name = "btn20"
        Me.Button20.Size = New System.Drawing.Size(36, 36)
        Me.Button20.TabIndex = 465
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Image = CType(resources.GetObject("btn21.Image"), System.Drawing.Image)
        Me.Button21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button21.Location = New System.Drawing.Point(115, 121)
        Me.Button21.Margin = New System.Windows.Forms.Padding(2)
        Me.Button21.Name = "btn21"
        Me.Button21.Size = New System.Drawing.Size(36, 36)
        Me.Button21.TabIndex = 466
        Me.Button21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Image = CType(resources.GetObject("btn23.Image"), System.Drawing.Image)
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button23.Location = New System.Drawing.Point(45, 121)
        Me.Button23.Margin = New System.Windows.Forms.Padding(2)
        Me.Button23.Name = "btn23"
        Me.Button23.Size = New System.Drawing.Size(36, 36)
        Me.Button23.TabIndex = 468
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Image = CType(resources.GetObject("btn22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button22.Location = New System.Drawing.Point(80, 121)
        Me.Button22.Margin = New System.Windows.Forms.Padding(2)
        Me.Button22.Name = "btn22"
        Me.Button22.Size = New System.Drawing.Size(36, 36)
        Me.Button22.TabIndex = 467
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button82.Image = CType(resources.GetObject("btn8.Image"), System.Drawing.Image)
        Me.Button82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button82.Location = New System.Drawing.Point(290, 86)
        Me.Button82.Margin = New System.Windows.Forms.Padding(2)
        Me.Button82.Name = "btn8"
        Me.Button82.Size = New System.Drawing.Size(36, 36)
        Me.Button82.TabIndex = 453
        Me.Button82.Text = "8"
        Me.Button82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button93.Image = CType(resources.GetObject("btn9.Image"), System.Drawing.Image)
        Me.Button93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button93.Location = New System.Drawing.Point(255, 86)
        Me.Button93.Margin = New System.Windows.Forms.Padding(2)
        Me.Button93.Name = "btn9"
        Me.Button93.Size = New System.Drawing.Size(36, 36)
        Me.Button93.TabIndex = 454
        Me.Button93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button1010
        '
        Me.Button1010.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1010.Image = CType(resources.GetObject("btn10.Image"), System.Drawing.Image)
        Me.Button1010.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1010.Location = New System.Drawing.Point(220, 86)
        Me.Button1010.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1010.Name = "btn10"
        Me.Button1010.Size = New System.Drawing.Size(36, 36)
        Me.Button1010.TabIndex = 455
        Me.Button1010.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1010.UseVisualStyleBackColor = True
        '
        'Button1110
        '
        Me.Button1110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1110.Image = CType(resources.GetObject("btn11.Image"), System.Drawing.Image)
        Me.Button1110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1110.Location = New System.Drawing.Point(185, 86)
        Me.Button1110.Margin = New System.Windows.Forms.Padding(2)
        Me.Button1110.Name = "btn11"
        Me.Button1110.Size = New System.Drawing.Size(36, 36)
        Me.Button1110.TabIndex = 456
        Me.Button1110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1110.UseVisualStyleBackColor = True
        '
        'Button128
        '
        Me.Button128.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button128.Image = CType(resources.GetObject("btn12.Image"), System.Drawing.Image)
        Me.Button128.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button128.Location = New System.Drawing.Point(150, 86)
        Me.Button128.Margin = New System.Windows.Forms.Padding(2)
        Me.Button128.Name = "btn12"
        Me.Button128.Size = New System.Drawing.Size(36, 36)
        Me.Button128.TabIndex = 457
        Me.Button128.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button128.UseVisualStyleBackColor = True
        '
        'Button132
        '
        Me.Button132.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button132.Image = CType(resources.GetObject("btn13.Image"), System.Drawing.Image)
        Me.Button132.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button132.Location = New System.Drawing.Point(115, 86)
        Me.Button132.Margin = New System.Windows.Forms.Padding(2)
        Me.Button132.Name = "btn13"
        Me.Button132.Size = New System.Drawing.Size(36, 36)
        Me.Button132.TabIndex = 458
        Me.Button132.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button132.UseVisualStyleBackColor = True
        '
        'Button152
        '
        Me.Button152.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button152.Image = CType(resources.GetObject("btn15.Image"), System.Drawing.Image)
        Me.Button152.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button152.Location = New System.Drawing.Point(45, 86)
        Me.Button152.Margin = New System.Windows.Forms.Padding(2)
        Me.Button152.Name = "btn15"
        Me.Button152.Size = New System.Drawing.Size(36, 36)
        Me.Button152.TabIndex = 460
        Me.Button152.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button152.UseVisualStyleBackColor = True
        '
        'Button142
        '
        Me.Button142.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button142.Image = CType(resources.GetObject("btn14.Image"), System.Drawing.Image)
        Me.Button142.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button142.Location = New System.Drawing.Point(80, 86)
        Me.Button142.Margin = New System.Windows.Forms.Padding(2)
        Me.Button142.Name = "btn14"
        Me.Button142.Size = New System.Drawing.Size(36, 36)
        Me.Button142.TabIndex = 459
        Me.Button142.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button142.UseVisualStyleBackColor = True
        '
        'Button02
        '
        Me.Button02.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button02.Image = CType(resources.GetObject("btn0.Image"), System.Drawing.Image)
        Me.Button02.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button02.Location = New System.Drawing.Point(290, 51)
        Me.Button02.Margin = New System.Windows.Forms.Padding(2)
        Me.Button02.Name = "btn0"
        Me.Button02.Size = New System.Drawing.Size(36, 36)
        Me.Button02.TabIndex = 445
        Me.Button02.Text = "0"
        Me.Button02.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button02.UseVisualStyleBackColor = True
        '
        'Button129
        '
        Me.Button129.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button129.Image = CType(resources.GetObject("btn1.Image"), System.Drawing.Image)
        Me.Button129.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button129.Location = New System.Drawing.Point(255, 51)
        Me.Button129.Margin = New System.Windows.Forms.Padding(2)
        Me.Button129.Name = "btn1"
        Me.Button129.Size = New System.Drawing.Size(36, 36)
        Me.Button129.TabIndex = 446
        Me.Button129.Text = "1"
        Me.Button129.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button129.UseVisualStyleBackColor = True
        '
        'Button210
        '
        Me.Button210.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button210.Image = CType(resources.GetObject("btn2.Image"), System.Drawing.Image)
        Me.Button210.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button210.Location = New System.Drawing.Point(220, 51)
        Me.Button210.Margin = New System.Windows.Forms.Padding(2)
        Me.Button210.Name = "btn2"
        Me.Button210.Size = New System.Drawing.Size(36, 36)
        Me.Button210.TabIndex = 447
        Me.Button210.Text = "2"
        Me.Button210.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button210.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Image = CType(resources.GetObject("btn3.Image"), System.Drawing.Image)
        Me.Button32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button32.Location = New System.Drawing.Point(185, 51)
        Me.Button32.Margin = New System.Windows.Forms.Padding(2)
        Me.Button32.Name = "btn3"
        Me.Button32.Size = New System.Drawing.Size(36, 36)
        Me.Button32.TabIndex = 448
        Me.Button32.Text = "3"
        Me.Button32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Image = CType(resources.GetObject("btn4.Image"), System.Drawing.Image)
        Me.Button42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button42.Location = New System.Drawing.Point(150, 51)
        Me.Button42.Margin = New System.Windows.Forms.Padding(2)
        Me.Button42.Name = "btn4"
        Me.Button42.Size = New System.Drawing.Size(36, 36)
        Me.Button42.TabIndex = 449
        Me.Button42.Text = "4"
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Image = CType(resources.GetObject("btn5.Image"), System.Drawing.Image)
        Me.Button52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button52.Location = New System.Drawing.Point(115, 51)
        Me.Button52.Margin = New System.Windows.Forms.Padding(2)
        Me.Button52.Name = "btn5"
        Me.Button52.Size = New System.Drawing.Size(36, 36)
        Me.Button52.TabIndex = 450
        Me.Button52.Text = "5"
        Me.Button52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button72.Image = CType(resources.GetObject("btn7.Image"), System.Drawing.Image)
        Me.Button72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button72.Location = New System.Drawing.Point(45, 51)
        Me.Button72.Margin = New System.Windows.Forms.Padding(2)
        Me.Button72.Name = "btn7"
        Me.Button72.Size = New System.Drawing.Size(36, 36)
        Me.Button72.TabIndex = 452
        Me.Button72.Text = "7"
        Me.Button72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Image = CType(resources.GetObject("btn6.Image"), System.Drawing.Image)
        Me.Button62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button62.Location = New System.Drawing.Point(80, 51)
        Me.Button62.Margin = New System.Windows.Forms.Padding(2)
        Me.Button62.Name = "btn6"
        Me.Button62.Size = New System.Drawing.Size(36, 36)
        Me.Button62.TabIndex = 451
        Me.Button62.Text = "6"
        Me.Button62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button62.UseVisualStyleBackColor = True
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
