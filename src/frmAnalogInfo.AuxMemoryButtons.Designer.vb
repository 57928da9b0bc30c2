Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.btn83.Size = New System.Drawing.Size(36, 36)
        Me.btn83.TabIndex = 528
        Me.btn83.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn83.UseVisualStyleBackColor = True
        '
        'btn84
        '
        Me.btn84.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn84.Image = CType(resources.GetObject("btn84.Image"), System.Drawing.Image)
        Me.btn84.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn84.Location = New System.Drawing.Point(124, 401)
        Me.btn84.Margin = New System.Windows.Forms.Padding(2)
        Me.btn84.Name = "btn84"
        Me.btn84.Size = New System.Drawing.Size(36, 36)
        Me.btn84.TabIndex = 529
        Me.btn84.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn84.UseVisualStyleBackColor = True
        '
        'btn85
        '
        Me.btn85.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn85.Image = CType(resources.GetObject("btn85.Image"), System.Drawing.Image)
        Me.btn85.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn85.Location = New System.Drawing.Point(89, 401)
        Me.btn85.Margin = New System.Windows.Forms.Padding(2)
        Me.btn85.Name = "btn85"
        Me.btn85.Size = New System.Drawing.Size(36, 36)
        Me.btn85.TabIndex = 530
        Me.btn85.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn85.UseVisualStyleBackColor = True
        '
        'btn87
        '
        Me.btn87.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn87.Image = CType(resources.GetObject("btn87.Image"), System.Drawing.Image)
        Me.btn87.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn87.Location = New System.Drawing.Point(19, 401)
        Me.btn87.Margin = New System.Windows.Forms.Padding(2)
        Me.btn87.Name = "btn87"
        Me.btn87.Size = New System.Drawing.Size(36, 36)
        Me.btn87.TabIndex = 532
        Me.btn87.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn87.UseVisualStyleBackColor = True
        '
        'btn86
        '
        Me.btn86.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn86.Image = CType(resources.GetObject("btn86.Image"), System.Drawing.Image)
        Me.btn86.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn86.Location = New System.Drawing.Point(54, 401)
        Me.btn86.Margin = New System.Windows.Forms.Padding(2)
        Me.btn86.Name = "btn86"
        Me.btn86.Size = New System.Drawing.Size(36, 36)
        Me.btn86.TabIndex = 531
        Me.btn86.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn86.UseVisualStyleBackColor = True
        '
        'btn64
        '
        Me.btn64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn64.Image = CType(resources.GetObject("btn64.Image"), System.Drawing.Image)
        Me.btn64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn64.Location = New System.Drawing.Point(264, 331)
        Me.btn64.Margin = New System.Windows.Forms.Padding(2)
        Me.btn64.Name = "btn64"
        Me.btn64.Size = New System.Drawing.Size(36, 36)
        Me.btn64.TabIndex = 509
        Me.btn64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn64.UseVisualStyleBackColor = True
        '
        'btn65
        '
        Me.btn65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn65.Image = CType(resources.GetObject("btn65.Image"), System.Drawing.Image)
        Me.btn65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn65.Location = New System.Drawing.Point(229, 331)
        Me.btn65.Margin = New System.Windows.Forms.Padding(2)
        Me.btn65.Name = "btn65"
        Me.btn65.Size = New System.Drawing.Size(36, 36)
        Me.btn65.TabIndex = 510
        Me.btn65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn65.UseVisualStyleBackColor = True
        '
        'btn66
        '
        Me.btn66.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn66.Image = CType(resources.GetObject("btn66.Image"), System.Drawing.Image)
        Me.btn66.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn66.Location = New System.Drawing.Point(194, 331)
        Me.btn66.Margin = New System.Windows.Forms.Padding(2)
        Me.btn66.Name = "btn66"
        Me.btn66.Size = New System.Drawing.Size(36, 36)
        Me.btn66.TabIndex = 511
        Me.btn66.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn66.UseVisualStyleBackColor = True
        '
        'btn67
        '
        Me.btn67.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn67.Image = CType(resources.GetObject("btn67.Image"), System.Drawing.Image)
        Me.btn67.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn67.Location = New System.Drawing.Point(159, 331)
        Me.btn67.Margin = New System.Windows.Forms.Padding(2)
        Me.btn67.Name = "btn67"
        Me.btn67.Size = New System.Drawing.Size(36, 36)
        Me.btn67.TabIndex = 512
        Me.btn67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn67.UseVisualStyleBackColor = True
        '
        'btn68
        '
        Me.btn68.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn68.Image = CType(resources.GetObject("btn68.Image"), System.Drawing.Image)
        Me.btn68.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn68.Location = New System.Drawing.Point(124, 331)
        Me.btn68.Margin = New System.Windows.Forms.Padding(2)
        Me.btn68.Name = "btn68"
        Me.btn68.Size = New System.Drawing.Size(36, 36)
        Me.btn68.TabIndex = 513
        Me.btn68.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn68.UseVisualStyleBackColor = True
        '
        'btn69
        '
        Me.btn69.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn69.Image = CType(resources.GetObject("btn69.Image"), System.Drawing.Image)
        Me.btn69.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn69.Location = New System.Drawing.Point(89, 331)
        Me.btn69.Margin = New System.Windows.Forms.Padding(2)
        Me.btn69.Name = "btn69"
        Me.btn69.Size = New System.Drawing.Size(36, 36)
        Me.btn69.TabIndex = 514
        Me.btn69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn69.UseVisualStyleBackColor = True
        '
        'btn71
        '
        Me.btn71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn71.Image = CType(resources.GetObject("btn71.Image"), System.Drawing.Image)
        Me.btn71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn71.Location = New System.Drawing.Point(19, 331)
        Me.btn71.Margin = New System.Windows.Forms.Padding(2)
        Me.btn71.Name = "btn71"
        Me.btn71.Size = New System.Drawing.Size(36, 36)
        Me.btn71.TabIndex = 516
        Me.btn71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn71.UseVisualStyleBackColor = True
        '
        'btn70
        '
        Me.btn70.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn70.Image = CType(resources.GetObject("btn70.Image"), System.Drawing.Image)
        Me.btn70.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn70.Location = New System.Drawing.Point(54, 331)
        Me.btn70.Margin = New System.Windows.Forms.Padding(2)
        Me.btn70.Name = "btn70"
        Me.btn70.Size = New System.Drawing.Size(36, 36)
        Me.btn70.TabIndex = 515
        Me.btn70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn70.UseVisualStyleBackColor = True
        '
        'btn48
        '
        Me.btn48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn48.Image = CType(resources.GetObject("btn48.Image"), System.Drawing.Image)
        Me.btn48.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn48.Location = New System.Drawing.Point(264, 261)
        Me.btn48.Margin = New System.Windows.Forms.Padding(2)
        Me.btn48.Name = "btn48"
        Me.btn48.Size = New System.Drawing.Size(36, 36)
        Me.btn48.TabIndex = 493
        Me.btn48.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn48.UseVisualStyleBackColor = True
        '
        'btn49
        '
        Me.btn49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn49.Image = CType(resources.GetObject("btn49.Image"), System.Drawing.Image)
        Me.btn49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn49.Location = New System.Drawing.Point(229, 261)
        Me.btn49.Margin = New System.Windows.Forms.Padding(2)
        Me.btn49.Name = "btn49"
        Me.btn49.Size = New System.Drawing.Size(36, 36)
        Me.btn49.TabIndex = 494
        Me.btn49.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn49.UseVisualStyleBackColor = True
        '
        'btn50
        '
        Me.btn50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn50.Image = CType(resources.GetObject("btn50.Image"), System.Drawing.Image)
        Me.btn50.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn50.Location = New System.Drawing.Point(194, 261)
        Me.btn50.Margin = New System.Windows.Forms.Padding(2)
        Me.btn50.Name = "btn50"
        Me.btn50.Size = New System.Drawing.Size(36, 36)
        Me.btn50.TabIndex = 495
        Me.btn50.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn50.UseVisualStyleBackColor = True
        '
        'btn51
        '
        Me.btn51.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn51.Image = CType(resources.GetObject("btn51.Image"), System.Drawing.Image)
        Me.btn51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn51.Location = New System.Drawing.Point(159, 261)
        Me.btn51.Margin = New System.Windows.Forms.Padding(2)
        Me.btn51.Name = "btn51"
        Me.btn51.Size = New System.Drawing.Size(36, 36)
        Me.btn51.TabIndex = 496
        Me.btn51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn51.UseVisualStyleBackColor = True
        '
        'btn52
        '
        Me.btn52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn52.Image = CType(resources.GetObject("btn52.Image"), System.Drawing.Image)
        Me.btn52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn52.Location = New System.Drawing.Point(124, 261)
        Me.btn52.Margin = New System.Windows.Forms.Padding(2)
        Me.btn52.Name = "btn52"
        Me.btn52.Size = New System.Drawing.Size(36, 36)
        Me.btn52.TabIndex = 497
        Me.btn52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn52.UseVisualStyleBackColor = True
        '
        'btn53
        '
        Me.btn53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn53.Image = CType(resources.GetObject("btn53.Image"), System.Drawing.Image)
        Me.btn53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn53.Location = New System.Drawing.Point(89, 261)
        Me.btn53.Margin = New System.Windows.Forms.Padding(2)
        Me.btn53.Name = "btn53"
        Me.btn53.Size = New System.Drawing.Size(36, 36)
        Me.btn53.TabIndex = 498
        Me.btn53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn53.UseVisualStyleBackColor = True
        '
        'btn55
        '
        Me.btn55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn55.Image = CType(resources.GetObject("btn55.Image"), System.Drawing.Image)
        Me.btn55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn55.Location = New System.Drawing.Point(19, 261)
        Me.btn55.Margin = New System.Windows.Forms.Padding(2)
        Me.btn55.Name = "btn55"
        Me.btn55.Size = New System.Drawing.Size(36, 36)
        Me.btn55.TabIndex = 500
        Me.btn55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn55.UseVisualStyleBackColor = True
        '
        'btn54
        '
        Me.btn54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn54.Image = CType(resources.GetObject("btn54.Image"), System.Drawing.Image)
        Me.btn54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn54.Location = New System.Drawing.Point(54, 261)
        Me.btn54.Margin = New System.Windows.Forms.Padding(2)
        Me.btn54.Name = "btn54"
        Me.btn54.Size = New System.Drawing.Size(36, 36)
        Me.btn54.TabIndex = 499
        Me.btn54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn54.UseVisualStyleBackColor = True
        '
        'btn72
        '
        Me.btn72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn72.Image = CType(resources.GetObject("btn72.Image"), System.Drawing.Image)
        Me.btn72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn72.Location = New System.Drawing.Point(264, 366)
        Me.btn72.Margin = New System.Windows.Forms.Padding(2)
        Me.btn72.Name = "btn72"
        Me.btn72.Size = New System.Drawing.Size(36, 36)
        Me.btn72.TabIndex = 517
        Me.btn72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn72.UseVisualStyleBackColor = True
        '
        'btn73
        '
        Me.btn73.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn73.Image = CType(resources.GetObject("btn73.Image"), System.Drawing.Image)
        Me.btn73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn73.Location = New System.Drawing.Point(229, 366)
        Me.btn73.Margin = New System.Windows.Forms.Padding(2)
        Me.btn73.Name = "btn73"
        Me.btn73.Size = New System.Drawing.Size(36, 36)
        Me.btn73.TabIndex = 518
        Me.btn73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn73.UseVisualStyleBackColor = True
        '
        'btn74
        '
        Me.btn74.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn74.Image = CType(resources.GetObject("btn74.Image"), System.Drawing.Image)
        Me.btn74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn74.Location = New System.Drawing.Point(194, 366)
        Me.btn74.Margin = New System.Windows.Forms.Padding(2)
        Me.btn74.Name = "btn74"
        Me.btn74.Size = New System.Drawing.Size(36, 36)
        Me.btn74.TabIndex = 519
        Me.btn74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn74.UseVisualStyleBackColor = True
        '
        'btn75
        '
        Me.btn75.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn75.Image = CType(resources.GetObject("btn75.Image"), System.Drawing.Image)
        Me.btn75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn75.Location = New System.Drawing.Point(159, 366)
        Me.btn75.Margin = New System.Windows.Forms.Padding(2)
        Me.btn75.Name = "btn75"
        Me.btn75.Size = New System.Drawing.Size(36, 36)
        Me.btn75.TabIndex = 520
        Me.btn75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn75.UseVisualStyleBackColor = True
        '
        'btn76
        '
        Me.btn76.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn76.Image = CType(resources.GetObject("btn76.Image"), System.Drawing.Image)
        Me.btn76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn76.Location = New System.Drawing.Point(124, 366)
        Me.btn76.Margin = New System.Windows.Forms.Padding(2)
        Me.btn76.Name = "btn76"
        Me.btn76.Size = New System.Drawing.Size(36, 36)
        Me.btn76.TabIndex = 521
        Me.btn76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn76.UseVisualStyleBackColor = True
        '
        'btn77
        '
        Me.btn77.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn77.Image = CType(resources.GetObject("btn77.Image"), System.Drawing.Image)
        Me.btn77.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn77.Location = New System.Drawing.Point(89, 366)
        Me.btn77.Margin = New System.Windows.Forms.Padding(2)
        Me.btn77.Name = "btn77"
        Me.btn77.Size = New System.Drawing.Size(36, 36)
        Me.btn77.TabIndex = 522
        Me.btn77.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn77.UseVisualStyleBackColor = True
        '
        'btn79
        '
        Me.btn79.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn79.Image = CType(resources.GetObject("btn79.Image"), System.Drawing.Image)
        Me.btn79.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn79.Location = New System.Drawing.Point(19, 366)
        Me.btn79.Margin = New System.Windows.Forms.Padding(2)
        Me.btn79.Name = "btn79"
        Me.btn79.Size = New System.Drawing.Size(36, 36)
        Me.btn79.TabIndex = 524
        Me.btn79.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn79.UseVisualStyleBackColor = True
        '
        'btn78
        '
        Me.btn78.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn78.Image = CType(resources.GetObject("btn78.Image"), System.Drawing.Image)
        Me.btn78.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn78.Location = New System.Drawing.Point(54, 366)
        Me.btn78.Margin = New System.Windows.Forms.Padding(2)
        Me.btn78.Name = "btn78"
        Me.btn78.Size = New System.Drawing.Size(36, 36)
        Me.btn78.TabIndex = 523
        Me.btn78.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn78.UseVisualStyleBackColor = True
        '
        'btn56
        '
        Me.btn56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn56.Image = CType(resources.GetObject("btn56.Image"), System.Drawing.Image)
        Me.btn56.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn56.Location = New System.Drawing.Point(264, 296)
        Me.btn56.Margin = New System.Windows.Forms.Padding(2)
        Me.btn56.Name = "btn56"
        Me.btn56.Size = New System.Drawing.Size(36, 36)
        Me.btn56.TabIndex = 501
        Me.btn56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn56.UseVisualStyleBackColor = True
        '
        'btn57
        '
        Me.btn57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn57.Image = CType(resources.GetObject("btn57.Image"), System.Drawing.Image)
        Me.btn57.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn57.Location = New System.Drawing.Point(229, 296)
        Me.btn57.Margin = New System.Windows.Forms.Padding(2)
        Me.btn57.Name = "btn57"
        Me.btn57.Size = New System.Drawing.Size(36, 36)
        Me.btn57.TabIndex = 502
        Me.btn57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn57.UseVisualStyleBackColor = True
        '
        'btn58
        '
        Me.btn58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn58.Image = CType(resources.GetObject("btn58.Image"), System.Drawing.Image)
        Me.btn58.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn58.Location = New System.Drawing.Point(194, 296)
        Me.btn58.Margin = New System.Windows.Forms.Padding(2)
        Me.btn58.Name = "btn58"
        Me.btn58.Size = New System.Drawing.Size(36, 36)
        Me.btn58.TabIndex = 503
        Me.btn58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn58.UseVisualStyleBackColor = True
        '
        'btn59
        '
        Me.btn59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn59.Image = CType(resources.GetObject("btn59.Image"), System.Drawing.Image)
        Me.btn59.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn59.Location = New System.Drawing.Point(159, 296)
        Me.btn59.Margin = New System.Windows.Forms.Padding(2)
        Me.btn59.Name = "btn59"
        Me.btn59.Size = New System.Drawing.Size(36, 36)
        Me.btn59.TabIndex = 504
        Me.btn59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn59.UseVisualStyleBackColor = True
        '
        'btn60
        '
        Me.btn60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn60.Image = CType(resources.GetObject("btn60.Image"), System.Drawing.Image)
        Me.btn60.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn60.Location = New System.Drawing.Point(124, 296)
        Me.btn60.Margin = New System.Windows.Forms.Padding(2)
        Me.btn60.Name = "btn60"
        Me.btn60.Size = New System.Drawing.Size(36, 36)
        Me.btn60.TabIndex = 505
        Me.btn60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn60.UseVisualStyleBackColor = True
        '
        'btn61
        '
        Me.btn61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn61.Image = CType(resources.GetObject("btn61.Image"), System.Drawing.Image)
        Me.btn61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn61.Location = New System.Drawing.Point(89, 296)
        Me.btn61.Margin = New System.Windows.Forms.Padding(2)
        Me.btn61.Name = "btn61"
        Me.btn61.Size = New System.Drawing.Size(36, 36)
        Me.btn61.TabIndex = 506
        Me.btn61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn61.UseVisualStyleBackColor = True
        '
        'btn63
        '
        Me.btn63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn63.Image = CType(resources.GetObject("btn63.Image"), System.Drawing.Image)
        Me.btn63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn63.Location = New System.Drawing.Point(19, 296)
        Me.btn63.Margin = New System.Windows.Forms.Padding(2)
        Me.btn63.Name = "btn63"
        Me.btn63.Size = New System.Drawing.Size(36, 36)
        Me.btn63.TabIndex = 508
        Me.btn63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn63.UseVisualStyleBackColor = True
        '
        'btn62
        '
        Me.btn62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn62.Image = CType(resources.GetObject("btn62.Image"), System.Drawing.Image)
        Me.btn62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn62.Location = New System.Drawing.Point(54, 296)
        Me.btn62.Margin = New System.Windows.Forms.Padding(2)
        Me.btn62.Name = "btn62"
        Me.btn62.Size = New System.Drawing.Size(36, 36)
        Me.btn62.TabIndex = 507
        Me.btn62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn62.UseVisualStyleBackColor = True
        '
        'btn40
        '
        Me.btn40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn40.Image = CType(resources.GetObject("btn40.Image"), System.Drawing.Image)
        Me.btn40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn40.Location = New System.Drawing.Point(264, 226)
        Me.btn40.Margin = New System.Windows.Forms.Padding(2)
        Me.btn40.Name = "btn40"
        Me.btn40.Size = New System.Drawing.Size(36, 36)
        Me.btn40.TabIndex = 485
        Me.btn40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn40.UseVisualStyleBackColor = True
        '
        'btn41
        '
        Me.btn41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn41.Image = CType(resources.GetObject("btn41.Image"), System.Drawing.Image)
        Me.btn41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn41.Location = New System.Drawing.Point(229, 226)
        Me.btn41.Margin = New System.Windows.Forms.Padding(2)
        Me.btn41.Name = "btn41"
        Me.btn41.Size = New System.Drawing.Size(36, 36)
        Me.btn41.TabIndex = 486
        Me.btn41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn41.UseVisualStyleBackColor = True
        '
        'btn42
        '
        Me.btn42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn42.Image = CType(resources.GetObject("btn42.Image"), System.Drawing.Image)
        Me.btn42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn42.Location = New System.Drawing.Point(194, 226)
        Me.btn42.Margin = New System.Windows.Forms.Padding(2)
        Me.btn42.Name = "btn42"
        Me.btn42.Size = New System.Drawing.Size(36, 36)
        Me.btn42.TabIndex = 487
        Me.btn42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn42.UseVisualStyleBackColor = True
        '
        'btn43
        '
        Me.btn43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn43.Image = CType(resources.GetObject("btn43.Image"), System.Drawing.Image)
        Me.btn43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn43.Location = New System.Drawing.Point(159, 226)
        Me.btn43.Margin = New System.Windows.Forms.Padding(2)
        Me.btn43.Name = "btn43"
        Me.btn43.Size = New System.Drawing.Size(36, 36)
        Me.btn43.TabIndex = 488
        Me.btn43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn43.UseVisualStyleBackColor = True
        '
        'btn44
        '
        Me.btn44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn44.Image = CType(resources.GetObject("btn44.Image"), System.Drawing.Image)
        Me.btn44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn44.Location = New System.Drawing.Point(124, 226)
        Me.btn44.Margin = New System.Windows.Forms.Padding(2)
        Me.btn44.Name = "btn44"
        Me.btn44.Size = New System.Drawing.Size(36, 36)
        Me.btn44.TabIndex = 489
        Me.btn44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn44.UseVisualStyleBackColor = True
        '
        'btn45
        '
        Me.btn45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn45.Image = CType(resources.GetObject("btn45.Image"), System.Drawing.Image)
        Me.btn45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn45.Location = New System.Drawing.Point(89, 226)
        Me.btn45.Margin = New System.Windows.Forms.Padding(2)
        Me.btn45.Name = "btn45"
        Me.btn45.Size = New System.Drawing.Size(36, 36)
        Me.btn45.TabIndex = 490
        Me.btn45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn45.UseVisualStyleBackColor = True
        '
        'btn47
        '
        Me.btn47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn47.Image = CType(resources.GetObject("btn47.Image"), System.Drawing.Image)
        Me.btn47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn47.Location = New System.Drawing.Point(19, 226)
        Me.btn47.Margin = New System.Windows.Forms.Padding(2)
        Me.btn47.Name = "btn47"
        Me.btn47.Size = New System.Drawing.Size(36, 36)
        Me.btn47.TabIndex = 492
        Me.btn47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn47.UseVisualStyleBackColor = True
        '
        'btn46
        '
        Me.btn46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn46.Image = CType(resources.GetObject("btn46.Image"), System.Drawing.Image)
        Me.btn46.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn46.Location = New System.Drawing.Point(54, 226)
        Me.btn46.Margin = New System.Windows.Forms.Padding(2)
        Me.btn46.Name = "btn46"
        Me.btn46.Size = New System.Drawing.Size(36, 36)
        Me.btn46.TabIndex = 491
        Me.btn46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn46.UseVisualStyleBackColor = True
        '
        'btn32
        '
        Me.btn32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn32.Image = CType(resources.GetObject("btn32.Image"), System.Drawing.Image)
        Me.btn32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn32.Location = New System.Drawing.Point(264, 191)
        Me.btn32.Margin = New System.Windows.Forms.Padding(2)
        Me.btn32.Name = "btn32"
        Me.btn32.Size = New System.Drawing.Size(36, 36)
        Me.btn32.TabIndex = 477
        Me.btn32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn32.UseVisualStyleBackColor = True
        '
        'btn33
        '
        Me.btn33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn33.Image = CType(resources.GetObject("btn33.Image"), System.Drawing.Image)
        Me.btn33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn33.Location = New System.Drawing.Point(229, 191)
        Me.btn33.Margin = New System.Windows.Forms.Padding(2)
        Me.btn33.Name = "btn33"
        Me.btn33.Size = New System.Drawing.Size(36, 36)
        Me.btn33.TabIndex = 478
        Me.btn33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn33.UseVisualStyleBackColor = True
        '
        'btn34
        '
        Me.btn34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn34.Image = CType(resources.GetObject("btn34.Image"), System.Drawing.Image)
        Me.btn34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn34.Location = New System.Drawing.Point(194, 191)
        Me.btn34.Margin = New System.Windows.Forms.Padding(2)
        Me.btn34.Name = "btn34"
        Me.btn34.Size = New System.Drawing.Size(36, 36)
        Me.btn34.TabIndex = 479
        Me.btn34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn34.UseVisualStyleBackColor = True
        '
        'btn35
        '
        Me.btn35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn35.Image = CType(resources.GetObject("btn35.Image"), System.Drawing.Image)
        Me.btn35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn35.Location = New System.Drawing.Point(159, 191)
        Me.btn35.Margin = New System.Windows.Forms.Padding(2)
        Me.btn35.Name = "btn35"
        Me.btn35.Size = New System.Drawing.Size(36, 36)
        Me.btn35.TabIndex = 480
        Me.btn35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn35.UseVisualStyleBackColor = True
        '
        'btn36
        '
        Me.btn36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn36.Image = CType(resources.GetObject("btn36.Image"), System.Drawing.Image)
        Me.btn36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn36.Location = New System.Drawing.Point(124, 191)
        Me.btn36.Margin = New System.Windows.Forms.Padding(2)
        Me.btn36.Name = "btn36"
        Me.btn36.Size = New System.Drawing.Size(36, 36)
        Me.btn36.TabIndex = 481
        Me.btn36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn36.UseVisualStyleBackColor = True
        '
        'btn37
        '
        Me.btn37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn37.Image = CType(resources.GetObject("btn37.Image"), System.Drawing.Image)
        Me.btn37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn37.Location = New System.Drawing.Point(89, 191)
        Me.btn37.Margin = New System.Windows.Forms.Padding(2)
        Me.btn37.Name = "btn37"
        Me.btn37.Size = New System.Drawing.Size(36, 36)
        Me.btn37.TabIndex = 482
        Me.btn37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn37.UseVisualStyleBackColor = True
        '
        'btn39
        '
        Me.btn39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn39.Image = CType(resources.GetObject("btn39.Image"), System.Drawing.Image)
        Me.btn39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn39.Location = New System.Drawing.Point(19, 191)
        Me.btn39.Margin = New System.Windows.Forms.Padding(2)
        Me.btn39.Name = "btn39"
        Me.btn39.Size = New System.Drawing.Size(36, 36)
        Me.btn39.TabIndex = 484
        Me.btn39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn39.UseVisualStyleBackColor = True
        '
        'btn38
        '
        Me.btn38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn38.Image = CType(resources.GetObject("btn38.Image"), System.Drawing.Image)
        Me.btn38.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn38.Location = New System.Drawing.Point(54, 191)
        Me.btn38.Margin = New System.Windows.Forms.Padding(2)
        Me.btn38.Name = "btn38"
        Me.btn38.Size = New System.Drawing.Size(36, 36)
        Me.btn38.TabIndex = 483
        Me.btn38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn38.UseVisualStyleBackColor = True
        '
        'btn112
        '
        Me.btn112.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn112.Image = CType(resources.GetObject("btn112.Image"), System.Drawing.Image)
        Me.btn112.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn112.Location = New System.Drawing.Point(264, 541)
        Me.btn112.Margin = New System.Windows.Forms.Padding(2)
        Me.btn112.Name = "btn112"
        Me.btn112.Size = New System.Drawing.Size(36, 36)
        Me.btn112.TabIndex = 557
        Me.btn112.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn112.UseVisualStyleBackColor = True
        '
        'btn113
        '
        Me.btn113.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn113.Image = CType(resources.GetObject("btn113.Image"), System.Drawing.Image)
        Me.btn113.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn113.Location = New System.Drawing.Point(229, 541)
        Me.btn113.Margin = New System.Windows.Forms.Padding(2)
        Me.btn113.Name = "btn113"
        Me.btn113.Size = New System.Drawing.Size(36, 36)
        Me.btn113.TabIndex = 558
        Me.btn113.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn113.UseVisualStyleBackColor = True
        '
        'btn114
        '
        Me.btn114.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn114.Image = CType(resources.GetObject("btn114.Image"), System.Drawing.Image)
        Me.btn114.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn114.Location = New System.Drawing.Point(194, 541)
        Me.btn114.Margin = New System.Windows.Forms.Padding(2)
        Me.btn114.Name = "btn114"
        Me.btn114.Size = New System.Drawing.Size(36, 36)
        Me.btn114.TabIndex = 559
        Me.btn114.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn114.UseVisualStyleBackColor = True
        '
        'btn115
        '
        Me.btn115.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn115.Image = CType(resources.GetObject("btn115.Image"), System.Drawing.Image)
        Me.btn115.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn115.Location = New System.Drawing.Point(159, 541)
        Me.btn115.Margin = New System.Windows.Forms.Padding(2)
        Me.btn115.Name = "btn115"
        Me.btn115.Size = New System.Drawing.Size(36, 36)
        Me.btn115.TabIndex = 560
        Me.btn115.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn115.UseVisualStyleBackColor = True
        '
        'btn116
        '
        Me.btn116.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn116.Image = CType(resources.GetObject("btn116.Image"), System.Drawing.Image)
        Me.btn116.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn116.Location = New System.Drawing.Point(124, 541)
        Me.btn116.Margin = New System.Windows.Forms.Padding(2)
        Me.btn116.Name = "btn116"
        Me.btn116.Size = New System.Drawing.Size(36, 36)
        Me.btn116.TabIndex = 561
        Me.btn116.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn116.UseVisualStyleBackColor = True
        '
        'btn117
        '
        Me.btn117.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn117.Image = CType(resources.GetObject("btn117.Image"), System.Drawing.Image)
        Me.btn117.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn117.Location = New System.Drawing.Point(89, 541)
        Me.btn117.Margin = New System.Windows.Forms.Padding(2)
        Me.btn117.Name = "btn117"
        Me.btn117.Size = New System.Drawing.Size(36, 36)
        Me.btn117.TabIndex = 562
        Me.btn117.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn117.UseVisualStyleBackColor = True
        '
        'btn119
        '
        Me.btn119.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn119.Image = CType(resources.GetObject("btn119.Image"), System.Drawing.Image)
        Me.btn119.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn119.Location = New System.Drawing.Point(19, 541)
        Me.btn119.Margin = New System.Windows.Forms.Padding(2)
        Me.btn119.Name = "btn119"
        Me.btn119.Size = New System.Drawing.Size(36, 36)
        Me.btn119.TabIndex = 564
        Me.btn119.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn119.UseVisualStyleBackColor = True
        '
        'btn118
        '
        Me.btn118.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn118.Image = CType(resources.GetObject("btn118.Image"), System.Drawing.Image)
        Me.btn118.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn118.Location = New System.Drawing.Point(54, 541)
        Me.btn118.Margin = New System.Windows.Forms.Padding(2)
        Me.btn118.Name = "btn118"
        Me.btn118.Size = New System.Drawing.Size(36, 36)
        Me.btn118.TabIndex = 563
        Me.btn118.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn118.UseVisualStyleBackColor = True
        '
        'btn104
        '
        Me.btn104.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn104.Image = CType(resources.GetObject("btn104.Image"), System.Drawing.Image)
        Me.btn104.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn104.Location = New System.Drawing.Point(264, 506)
        Me.btn104.Margin = New System.Windows.Forms.Padding(2)
        Me.btn104.Name = "btn104"
        Me.btn104.Size = New System.Drawing.Size(36, 36)
        Me.btn104.TabIndex = 549
        Me.btn104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn104.UseVisualStyleBackColor = True
        '
        'btn105
        '
        Me.btn105.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn105.Image = CType(resources.GetObject("btn105.Image"), System.Drawing.Image)
        Me.btn105.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn105.Location = New System.Drawing.Point(229, 506)
        Me.btn105.Margin = New System.Windows.Forms.Padding(2)
        Me.btn105.Name = "btn105"
        Me.btn105.Size = New System.Drawing.Size(36, 36)
        Me.btn105.TabIndex = 550
        Me.btn105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn105.UseVisualStyleBackColor = True
        '
        'btn106
        '
        Me.btn106.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn106.Image = CType(resources.GetObject("btn106.Image"), System.Drawing.Image)
        Me.btn106.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn106.Location = New System.Drawing.Point(194, 506)
        Me.btn106.Margin = New System.Windows.Forms.Padding(2)
        Me.btn106.Name = "btn106"
        Me.btn106.Size = New System.Drawing.Size(36, 36)
        Me.btn106.TabIndex = 551
        Me.btn106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn106.UseVisualStyleBackColor = True
        '
        'btn107
        '
        Me.btn107.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn107.Image = CType(resources.GetObject("btn107.Image"), System.Drawing.Image)
        Me.btn107.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn107.Location = New System.Drawing.Point(159, 506)
        Me.btn107.Margin = New System.Windows.Forms.Padding(2)
        Me.btn107.Name = "btn107"
        Me.btn107.Size = New System.Drawing.Size(36, 36)
        Me.btn107.TabIndex = 552
        Me.btn107.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn107.UseVisualStyleBackColor = True
        '
        'btn108
        '
        Me.btn108.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn108.Image = CType(resources.GetObject("btn108.Image"), System.Drawing.Image)
        Me.btn108.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn108.Location = New System.Drawing.Point(124, 506)
        Me.btn108.Margin = New System.Windows.Forms.Padding(2)
        Me.btn108.Name = "btn108"
        Me.btn108.Size = New System.Drawing.Size(36, 36)
        Me.btn108.TabIndex = 553
        Me.btn108.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn108.UseVisualStyleBackColor = True
        '
        'btn109
        '
        Me.btn109.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn109.Image = CType(resources.GetObject("btn109.Image"), System.Drawing.Image)
        Me.btn109.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn109.Location = New System.Drawing.Point(89, 506)
        Me.btn109.Margin = New System.Windows.Forms.Padding(2)
        Me.btn109.Name = "btn109"
        Me.btn109.Size = New System.Drawing.Size(36, 36)
        Me.btn109.TabIndex = 554
        Me.btn109.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn109.UseVisualStyleBackColor = True
        '
        'btn111
        '
        Me.btn111.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn111.Image = CType(resources.GetObject("btn111.Image"), System.Drawing.Image)
        Me.btn111.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn111.Location = New System.Drawing.Point(19, 506)
        Me.btn111.Margin = New System.Windows.Forms.Padding(2)
        Me.btn111.Name = "btn111"
        Me.btn111.Size = New System.Drawing.Size(36, 36)
        Me.btn111.TabIndex = 556
        Me.btn111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn111.UseVisualStyleBackColor = True
        '
        'btn110
        '
        Me.btn110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn110.Image = CType(resources.GetObject("btn110.Image"), System.Drawing.Image)
        Me.btn110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn110.Location = New System.Drawing.Point(54, 506)
        Me.btn110.Margin = New System.Windows.Forms.Padding(2)
        Me.btn110.Name = "btn110"
        Me.btn110.Size = New System.Drawing.Size(36, 36)
        Me.btn110.TabIndex = 555
        Me.btn110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn110.UseVisualStyleBackColor = True
        '
        'btn96
        '
        Me.btn96.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn96.Image = CType(resources.GetObject("btn96.Image"), System.Drawing.Image)
        Me.btn96.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn96.Location = New System.Drawing.Point(264, 471)
        Me.btn96.Margin = New System.Windows.Forms.Padding(2)
        Me.btn96.Name = "btn96"
        Me.btn96.Size = New System.Drawing.Size(36, 36)
        Me.btn96.TabIndex = 541
        Me.btn96.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn96.UseVisualStyleBackColor = True
        '
        'btn97
        '
        Me.btn97.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn97.Image = CType(resources.GetObject("btn97.Image"), System.Drawing.Image)
        Me.btn97.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn97.Location = New System.Drawing.Point(229, 471)
        Me.btn97.Margin = New System.Windows.Forms.Padding(2)
        Me.btn97.Name = "btn97"
        Me.btn97.Size = New System.Drawing.Size(36, 36)
        Me.btn97.TabIndex = 542
        Me.btn97.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn97.UseVisualStyleBackColor = True
        '
        'btn98
        '
        Me.btn98.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn98.Image = CType(resources.GetObject("btn98.Image"), System.Drawing.Image)
        Me.btn98.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    End Sub

End Class
