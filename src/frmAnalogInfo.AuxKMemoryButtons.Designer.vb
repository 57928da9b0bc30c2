Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.Button127.Image = CType(resources.GetObject("bb127.Image"), System.Drawing.Image)
        Me.Button127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button127.Location = New System.Drawing.Point(414, 577)
        Me.Button127.Margin = New System.Windows.Forms.Padding(2)
        Me.Button127.Name = "bb127"
        Me.Button127.Size = New System.Drawing.Size(36, 36)
        Me.Button127.TabIndex = 701
        Me.Button127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button127.UseVisualStyleBackColor = True
        '
        'Button126
        '
        Me.Button126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button126.Image = CType(resources.GetObject("bb126.Image"), System.Drawing.Image)
        Me.Button126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button126.Location = New System.Drawing.Point(449, 577)
        Me.Button126.Margin = New System.Windows.Forms.Padding(2)
        Me.Button126.Name = "bb126"
        Me.Button126.Size = New System.Drawing.Size(36, 36)
        Me.Button126.TabIndex = 700
        Me.Button126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button126.UseVisualStyleBackColor = True
        '
        'Button112
        '
        Me.Button112.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button112.Image = CType(resources.GetObject("bb112.Image"), System.Drawing.Image)
        Me.Button112.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button112.Location = New System.Drawing.Point(659, 542)
        Me.Button112.Margin = New System.Windows.Forms.Padding(2)
        Me.Button112.Name = "bb112"
        Me.Button112.Size = New System.Drawing.Size(36, 36)
        Me.Button112.TabIndex = 686
        Me.Button112.Text = "112"
        Me.Button112.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button112.UseVisualStyleBackColor = True
        '
        'Button113
        '
        Me.Button113.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button113.Image = CType(resources.GetObject("bb113.Image"), System.Drawing.Image)
        Me.Button113.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button113.Location = New System.Drawing.Point(624, 542)
        Me.Button113.Margin = New System.Windows.Forms.Padding(2)
        Me.Button113.Name = "bb113"
        Me.Button113.Size = New System.Drawing.Size(36, 36)
        Me.Button113.TabIndex = 687
        Me.Button113.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button113.UseVisualStyleBackColor = True
        '
        'Button114
        '
        Me.Button114.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button114.Image = CType(resources.GetObject("bb114.Image"), System.Drawing.Image)
        Me.Button114.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button114.Location = New System.Drawing.Point(589, 542)
        Me.Button114.Margin = New System.Windows.Forms.Padding(2)
        Me.Button114.Name = "bb114"
        Me.Button114.Size = New System.Drawing.Size(36, 36)
        Me.Button114.TabIndex = 688
        Me.Button114.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button114.UseVisualStyleBackColor = True
        '
        'Button115
        '
        Me.Button115.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button115.Image = CType(resources.GetObject("bb115.Image"), System.Drawing.Image)
        Me.Button115.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button115.Location = New System.Drawing.Point(554, 542)
        Me.Button115.Margin = New System.Windows.Forms.Padding(2)
        Me.Button115.Name = "bb115"
        Me.Button115.Size = New System.Drawing.Size(36, 36)
        Me.Button115.TabIndex = 689
        Me.Button115.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button115.UseVisualStyleBackColor = True
        '
        'Button116
        '
        Me.Button116.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button116.Image = CType(resources.GetObject("bb116.Image"), System.Drawing.Image)
        Me.Button116.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button116.Location = New System.Drawing.Point(519, 542)
        Me.Button116.Margin = New System.Windows.Forms.Padding(2)
        Me.Button116.Name = "bb116"
        Me.Button116.Size = New System.Drawing.Size(36, 36)
        Me.Button116.TabIndex = 690
        Me.Button116.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button116.UseVisualStyleBackColor = True
        '
        'Button117
        '
        Me.Button117.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button117.Image = CType(resources.GetObject("bb117.Image"), System.Drawing.Image)
        Me.Button117.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button117.Location = New System.Drawing.Point(484, 542)
        Me.Button117.Margin = New System.Windows.Forms.Padding(2)
        Me.Button117.Name = "bb117"
        Me.Button117.Size = New System.Drawing.Size(36, 36)
        Me.Button117.TabIndex = 691
        Me.Button117.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button117.UseVisualStyleBackColor = True
        '
        'Button119
        '
        Me.Button119.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button119.Image = CType(resources.GetObject("bb119.Image"), System.Drawing.Image)
        Me.Button119.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button119.Location = New System.Drawing.Point(414, 542)
        Me.Button119.Margin = New System.Windows.Forms.Padding(2)
        Me.Button119.Name = "bb119"
        Me.Button119.Size = New System.Drawing.Size(36, 36)
        Me.Button119.TabIndex = 693
        Me.Button119.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button119.UseVisualStyleBackColor = True
        '
        'Button118
        '
        Me.Button118.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button118.Image = CType(resources.GetObject("bb118.Image"), System.Drawing.Image)
        Me.Button118.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button118.Location = New System.Drawing.Point(449, 542)
        Me.Button118.Margin = New System.Windows.Forms.Padding(2)
        Me.Button118.Name = "bb118"
        Me.Button118.Size = New System.Drawing.Size(36, 36)
        Me.Button118.TabIndex = 692
        Me.Button118.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button118.UseVisualStyleBackColor = True
        '
        'Button104
        '
        Me.Button104.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button104.Image = CType(resources.GetObject("bb104.Image"), System.Drawing.Image)
        Me.Button104.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button104.Location = New System.Drawing.Point(659, 507)
        Me.Button104.Margin = New System.Windows.Forms.Padding(2)
        Me.Button104.Name = "bb104"
        Me.Button104.Size = New System.Drawing.Size(36, 36)
        Me.Button104.TabIndex = 678
        Me.Button104.Text = "104"
        Me.Button104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button105
        '
        Me.Button105.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button105.Image = CType(resources.GetObject("bb105.Image"), System.Drawing.Image)
        Me.Button105.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button105.Location = New System.Drawing.Point(624, 507)
        Me.Button105.Margin = New System.Windows.Forms.Padding(2)
        Me.Button105.Name = "bb105"
        Me.Button105.Size = New System.Drawing.Size(36, 36)
        Me.Button105.TabIndex = 679
        Me.Button105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button105.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button106.Image = CType(resources.GetObject("bb106.Image"), System.Drawing.Image)
        Me.Button106.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button106.Location = New System.Drawing.Point(589, 507)
        Me.Button106.Margin = New System.Windows.Forms.Padding(2)
        Me.Button106.Name = "bb106"
        Me.Button106.Size = New System.Drawing.Size(36, 36)
        Me.Button106.TabIndex = 680
        Me.Button106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button106.UseVisualStyleBackColor = True
        '
        'Button107
        '
        Me.Button107.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button107.Image = CType(resources.GetObject("bb107.Image"), System.Drawing.Image)
        Me.Button107.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button107.Location = New System.Drawing.Point(554, 507)
        Me.Button107.Margin = New System.Windows.Forms.Padding(2)
        Me.Button107.Name = "bb107"
        Me.Button107.Size = New System.Drawing.Size(36, 36)
        Me.Button107.TabIndex = 681
        Me.Button107.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button107.UseVisualStyleBackColor = True
        '
        'Button108
        '
        Me.Button108.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button108.Image = CType(resources.GetObject("bb108.Image"), System.Drawing.Image)
        Me.Button108.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button108.Location = New System.Drawing.Point(519, 507)
        Me.Button108.Margin = New System.Windows.Forms.Padding(2)
        Me.Button108.Name = "bb108"
        Me.Button108.Size = New System.Drawing.Size(36, 36)
        Me.Button108.TabIndex = 682
        Me.Button108.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button108.UseVisualStyleBackColor = True
        '
        'Button109
        '
        Me.Button109.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button109.Image = CType(resources.GetObject("bb109.Image"), System.Drawing.Image)
        Me.Button109.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button109.Location = New System.Drawing.Point(484, 507)
        Me.Button109.Margin = New System.Windows.Forms.Padding(2)
        Me.Button109.Name = "bb109"
        Me.Button109.Size = New System.Drawing.Size(36, 36)
        Me.Button109.TabIndex = 683
        Me.Button109.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button109.UseVisualStyleBackColor = True
        '
        'Button111
        '
        Me.Button111.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button111.Image = CType(resources.GetObject("bb111.Image"), System.Drawing.Image)
        Me.Button111.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button111.Location = New System.Drawing.Point(414, 507)
        Me.Button111.Margin = New System.Windows.Forms.Padding(2)
        Me.Button111.Name = "bb111"
        Me.Button111.Size = New System.Drawing.Size(36, 36)
        Me.Button111.TabIndex = 685
        Me.Button111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button111.UseVisualStyleBackColor = True
        '
        'Button110
        '
        Me.Button110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button110.Image = CType(resources.GetObject("bb110.Image"), System.Drawing.Image)
        Me.Button110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button110.Location = New System.Drawing.Point(449, 507)
        Me.Button110.Margin = New System.Windows.Forms.Padding(2)
        Me.Button110.Name = "bb110"
        Me.Button110.Size = New System.Drawing.Size(36, 36)
        Me.Button110.TabIndex = 684
        Me.Button110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button110.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button96.Image = CType(resources.GetObject("bb96.Image"), System.Drawing.Image)
        Me.Button96.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button96.Location = New System.Drawing.Point(659, 472)
        Me.Button96.Margin = New System.Windows.Forms.Padding(2)
        Me.Button96.Name = "bb96"
        Me.Button96.Size = New System.Drawing.Size(36, 36)
        Me.Button96.TabIndex = 670
        Me.Button96.Text = "96"
        Me.Button96.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button97.Image = CType(resources.GetObject("bb97.Image"), System.Drawing.Image)
        Me.Button97.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button97.Location = New System.Drawing.Point(624, 472)
        Me.Button97.Margin = New System.Windows.Forms.Padding(2)
        Me.Button97.Name = "bb97"
        Me.Button97.Size = New System.Drawing.Size(36, 36)
        Me.Button97.TabIndex = 671
        Me.Button97.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button98.Image = CType(resources.GetObject("bb98.Image"), System.Drawing.Image)
        Me.Button98.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button98.Location = New System.Drawing.Point(589, 472)
        Me.Button98.Margin = New System.Windows.Forms.Padding(2)
        Me.Button98.Name = "bb98"
        Me.Button98.Size = New System.Drawing.Size(36, 36)
        Me.Button98.TabIndex = 672
        Me.Button98.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button99.Image = CType(resources.GetObject("bb99.Image"), System.Drawing.Image)
        Me.Button99.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button99.Location = New System.Drawing.Point(554, 472)
        Me.Button99.Margin = New System.Windows.Forms.Padding(2)
        Me.Button99.Name = "bb99"
        Me.Button99.Size = New System.Drawing.Size(36, 36)
        Me.Button99.TabIndex = 673
        Me.Button99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button100.Image = CType(resources.GetObject("bb100.Image"), System.Drawing.Image)
        Me.Button100.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button100.Location = New System.Drawing.Point(519, 472)
        Me.Button100.Margin = New System.Windows.Forms.Padding(2)
        Me.Button100.Name = "bb100"
        Me.Button100.Size = New System.Drawing.Size(36, 36)
        Me.Button100.TabIndex = 674
        Me.Button100.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button101.Image = CType(resources.GetObject("bb101.Image"), System.Drawing.Image)
        Me.Button101.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button101.Location = New System.Drawing.Point(484, 472)
        Me.Button101.Margin = New System.Windows.Forms.Padding(2)
        Me.Button101.Name = "bb101"
        Me.Button101.Size = New System.Drawing.Size(36, 36)
        Me.Button101.TabIndex = 675
        Me.Button101.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button101.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button103.Image = CType(resources.GetObject("bb103.Image"), System.Drawing.Image)
        Me.Button103.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button103.Location = New System.Drawing.Point(414, 472)
        Me.Button103.Margin = New System.Windows.Forms.Padding(2)
        Me.Button103.Name = "bb103"
        Me.Button103.Size = New System.Drawing.Size(36, 36)
        Me.Button103.TabIndex = 677
        Me.Button103.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button103.UseVisualStyleBackColor = True
        '
        'Button102
        '
        Me.Button102.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button102.Image = CType(resources.GetObject("bb102.Image"), System.Drawing.Image)
        Me.Button102.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button102.Location = New System.Drawing.Point(449, 472)
        Me.Button102.Margin = New System.Windows.Forms.Padding(2)
        Me.Button102.Name = "bb102"
        Me.Button102.Size = New System.Drawing.Size(36, 36)
        Me.Button102.TabIndex = 676
        Me.Button102.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button88.Image = CType(resources.GetObject("bb88.Image"), System.Drawing.Image)
        Me.Button88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button88.Location = New System.Drawing.Point(659, 437)
        Me.Button88.Margin = New System.Windows.Forms.Padding(2)
        Me.Button88.Name = "bb88"
        Me.Button88.Size = New System.Drawing.Size(36, 36)
        Me.Button88.TabIndex = 662
        Me.Button88.Text = "88"
        Me.Button88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button89.Image = CType(resources.GetObject("bb89.Image"), System.Drawing.Image)
        Me.Button89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button89.Location = New System.Drawing.Point(624, 437)
        Me.Button89.Margin = New System.Windows.Forms.Padding(2)
        Me.Button89.Name = "bb89"
        Me.Button89.Size = New System.Drawing.Size(36, 36)
        Me.Button89.TabIndex = 663
        Me.Button89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button90.Image = CType(resources.GetObject("bb90.Image"), System.Drawing.Image)
        Me.Button90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button90.Location = New System.Drawing.Point(589, 437)
        Me.Button90.Margin = New System.Windows.Forms.Padding(2)
        Me.Button90.Name = "bb90"
        Me.Button90.Size = New System.Drawing.Size(36, 36)
        Me.Button90.TabIndex = 664
        Me.Button90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button91.Image = CType(resources.GetObject("bb91.Image"), System.Drawing.Image)
        Me.Button91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button91.Location = New System.Drawing.Point(554, 437)
        Me.Button91.Margin = New System.Windows.Forms.Padding(2)
        Me.Button91.Name = "bb91"
        Me.Button91.Size = New System.Drawing.Size(36, 36)
        Me.Button91.TabIndex = 665
        Me.Button91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button92.Image = CType(resources.GetObject("bb92.Image"), System.Drawing.Image)
        Me.Button92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button92.Location = New System.Drawing.Point(519, 437)
        Me.Button92.Margin = New System.Windows.Forms.Padding(2)
        Me.Button92.Name = "bb92"
        Me.Button92.Size = New System.Drawing.Size(36, 36)
        Me.Button92.TabIndex = 666
        Me.Button92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button92.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton93
        '
        Me.AnalogInfoButton93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton93.Image = CType(resources.GetObject("bb93.Image"), System.Drawing.Image)
        Me.AnalogInfoButton93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton93.Location = New System.Drawing.Point(484, 437)
        Me.AnalogInfoButton93.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton93.Name = "bb93"
        Me.AnalogInfoButton93.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton93.TabIndex = 667
        Me.AnalogInfoButton93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton93.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton95
        '
        Me.AnalogInfoButton95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton95.Image = CType(resources.GetObject("bb95.Image"), System.Drawing.Image)
        Me.AnalogInfoButton95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton95.Location = New System.Drawing.Point(414, 437)
        Me.AnalogInfoButton95.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton95.Name = "bb95"
        Me.AnalogInfoButton95.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton95.TabIndex = 669
        Me.AnalogInfoButton95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton95.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton94
        '
        Me.AnalogInfoButton94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton94.Image = CType(resources.GetObject("bb94.Image"), System.Drawing.Image)
        Me.AnalogInfoButton94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton94.Location = New System.Drawing.Point(449, 437)
        Me.AnalogInfoButton94.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton94.Name = "bb94"
        Me.AnalogInfoButton94.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton94.TabIndex = 668
        Me.AnalogInfoButton94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton94.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton80
        '
        Me.AnalogInfoButton80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton80.Image = CType(resources.GetObject("bb80.Image"), System.Drawing.Image)
        Me.AnalogInfoButton80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton80.Location = New System.Drawing.Point(659, 402)
        Me.AnalogInfoButton80.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton80.Name = "bb80"
        Me.AnalogInfoButton80.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton80.TabIndex = 654
        Me.AnalogInfoButton80.Text = "80"
        Me.AnalogInfoButton80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton80.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton81
        '
        Me.AnalogInfoButton81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton81.Image = CType(resources.GetObject("bb81.Image"), System.Drawing.Image)
        Me.AnalogInfoButton81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton81.Location = New System.Drawing.Point(624, 402)
        Me.AnalogInfoButton81.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton81.Name = "bb81"
        Me.AnalogInfoButton81.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton81.TabIndex = 655
        Me.AnalogInfoButton81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton81.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton82
        '
        Me.AnalogInfoButton82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton82.Image = CType(resources.GetObject("bb82.Image"), System.Drawing.Image)
        Me.AnalogInfoButton82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton82.Location = New System.Drawing.Point(589, 402)
        Me.AnalogInfoButton82.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton82.Name = "bb82"
        Me.AnalogInfoButton82.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton82.TabIndex = 656
        Me.AnalogInfoButton82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton82.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton83
        '
        Me.AnalogInfoButton83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton83.Image = CType(resources.GetObject("bb83.Image"), System.Drawing.Image)
        Me.AnalogInfoButton83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton83.Location = New System.Drawing.Point(554, 402)
        Me.AnalogInfoButton83.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton83.Name = "bb83"
        Me.AnalogInfoButton83.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton83.TabIndex = 657
        Me.AnalogInfoButton83.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton83.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton84
        '
        Me.AnalogInfoButton84.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton84.Image = CType(resources.GetObject("bb84.Image"), System.Drawing.Image)
        Me.AnalogInfoButton84.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton84.Location = New System.Drawing.Point(519, 402)
        Me.AnalogInfoButton84.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton84.Name = "bb84"
        Me.AnalogInfoButton84.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton84.TabIndex = 658
        Me.AnalogInfoButton84.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton84.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton85
        '
        Me.AnalogInfoButton85.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton85.Image = CType(resources.GetObject("bb85.Image"), System.Drawing.Image)
        Me.AnalogInfoButton85.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton85.Location = New System.Drawing.Point(484, 402)
        Me.AnalogInfoButton85.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton85.Name = "bb85"
        Me.AnalogInfoButton85.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton85.TabIndex = 659
        Me.AnalogInfoButton85.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton85.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton87
        '
        Me.AnalogInfoButton87.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton87.Image = CType(resources.GetObject("bb87.Image"), System.Drawing.Image)
        Me.AnalogInfoButton87.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton87.Location = New System.Drawing.Point(414, 402)
        Me.AnalogInfoButton87.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton87.Name = "bb87"
        Me.AnalogInfoButton87.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton87.TabIndex = 661
        Me.AnalogInfoButton87.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton87.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton86
        '
        Me.AnalogInfoButton86.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton86.Image = CType(resources.GetObject("bb86.Image"), System.Drawing.Image)
        Me.AnalogInfoButton86.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton86.Location = New System.Drawing.Point(449, 402)
        Me.AnalogInfoButton86.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton86.Name = "bb86"
        Me.AnalogInfoButton86.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton86.TabIndex = 660
        Me.AnalogInfoButton86.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton86.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton64
        '
        Me.AnalogInfoButton64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton64.Image = CType(resources.GetObject("bb64.Image"), System.Drawing.Image)
        Me.AnalogInfoButton64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton64.Location = New System.Drawing.Point(659, 332)
        Me.AnalogInfoButton64.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton64.Name = "bb64"
        Me.AnalogInfoButton64.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton64.TabIndex = 638
        Me.AnalogInfoButton64.Text = "64"
        Me.AnalogInfoButton64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton64.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton65
        '
        Me.AnalogInfoButton65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton65.Image = CType(resources.GetObject("bb65.Image"), System.Drawing.Image)
        Me.AnalogInfoButton65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton65.Location = New System.Drawing.Point(624, 332)
        Me.AnalogInfoButton65.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton65.Name = "bb65"
        Me.AnalogInfoButton65.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton65.TabIndex = 639
        Me.AnalogInfoButton65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton65.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton66
        '
        Me.AnalogInfoButton66.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton66.Image = CType(resources.GetObject("bb66.Image"), System.Drawing.Image)
        Me.AnalogInfoButton66.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton66.Location = New System.Drawing.Point(589, 332)
        Me.AnalogInfoButton66.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton66.Name = "bb66"
        Me.AnalogInfoButton66.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton66.TabIndex = 640
        Me.AnalogInfoButton66.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton66.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton67
        '
        Me.AnalogInfoButton67.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton67.Image = CType(resources.GetObject("bb67.Image"), System.Drawing.Image)
        Me.AnalogInfoButton67.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton67.Location = New System.Drawing.Point(554, 332)
        Me.AnalogInfoButton67.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton67.Name = "bb67"
        Me.AnalogInfoButton67.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton67.TabIndex = 641
        Me.AnalogInfoButton67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton67.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton68
        '
        Me.AnalogInfoButton68.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton68.Image = CType(resources.GetObject("bb68.Image"), System.Drawing.Image)
        Me.AnalogInfoButton68.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton68.Location = New System.Drawing.Point(519, 332)
        Me.AnalogInfoButton68.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton68.Name = "bb68"
        Me.AnalogInfoButton68.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton68.TabIndex = 642
        Me.AnalogInfoButton68.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton68.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton69
        '
        Me.AnalogInfoButton69.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton69.Image = CType(resources.GetObject("bb69.Image"), System.Drawing.Image)
        Me.AnalogInfoButton69.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton69.Location = New System.Drawing.Point(484, 332)
        Me.AnalogInfoButton69.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton69.Name = "bb69"
        Me.AnalogInfoButton69.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton69.TabIndex = 643
        Me.AnalogInfoButton69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton69.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton71
        '
        Me.AnalogInfoButton71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton71.Image = CType(resources.GetObject("bb71.Image"), System.Drawing.Image)
        Me.AnalogInfoButton71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton71.Location = New System.Drawing.Point(414, 332)
        Me.AnalogInfoButton71.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton71.Name = "bb71"
        Me.AnalogInfoButton71.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton71.TabIndex = 645
        Me.AnalogInfoButton71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton71.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton70
        '
        Me.AnalogInfoButton70.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton70.Image = CType(resources.GetObject("bb70.Image"), System.Drawing.Image)
        Me.AnalogInfoButton70.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton70.Location = New System.Drawing.Point(449, 332)
        Me.AnalogInfoButton70.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton70.Name = "bb70"
        Me.AnalogInfoButton70.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton70.TabIndex = 644
        Me.AnalogInfoButton70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton70.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton72
        '
        Me.AnalogInfoButton72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton72.Image = CType(resources.GetObject("bb72.Image"), System.Drawing.Image)
        Me.AnalogInfoButton72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton72.Location = New System.Drawing.Point(659, 367)
        Me.AnalogInfoButton72.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton72.Name = "bb72"
        Me.AnalogInfoButton72.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton72.TabIndex = 646
        Me.AnalogInfoButton72.Text = "72"
        Me.AnalogInfoButton72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton72.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton73
        '
        Me.AnalogInfoButton73.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton73.Image = CType(resources.GetObject("bb73.Image"), System.Drawing.Image)
        Me.AnalogInfoButton73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton73.Location = New System.Drawing.Point(624, 367)
        Me.AnalogInfoButton73.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton73.Name = "bb73"
        Me.AnalogInfoButton73.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton73.TabIndex = 647
        Me.AnalogInfoButton73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton73.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton74
        '
        Me.AnalogInfoButton74.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton74.Image = CType(resources.GetObject("bb74.Image"), System.Drawing.Image)
        Me.AnalogInfoButton74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton74.Location = New System.Drawing.Point(589, 367)
        Me.AnalogInfoButton74.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton74.Name = "bb74"
        Me.AnalogInfoButton74.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton74.TabIndex = 648
        Me.AnalogInfoButton74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton74.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton75
        '
        Me.AnalogInfoButton75.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton75.Image = CType(resources.GetObject("bb75.Image"), System.Drawing.Image)
        Me.AnalogInfoButton75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton75.Location = New System.Drawing.Point(554, 367)
        Me.AnalogInfoButton75.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton75.Name = "bb75"
        Me.AnalogInfoButton75.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton75.TabIndex = 649
        Me.AnalogInfoButton75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton75.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton76
        '
        Me.AnalogInfoButton76.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton76.Image = CType(resources.GetObject("bb76.Image"), System.Drawing.Image)
        Me.AnalogInfoButton76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton76.Location = New System.Drawing.Point(519, 367)
        Me.AnalogInfoButton76.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton76.Name = "bb76"
        Me.AnalogInfoButton76.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton76.TabIndex = 650
        Me.AnalogInfoButton76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton76.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton77
        '
        Me.AnalogInfoButton77.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton77.Image = CType(resources.GetObject("bb77.Image"), System.Drawing.Image)
        Me.AnalogInfoButton77.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton77.Location = New System.Drawing.Point(484, 367)
        Me.AnalogInfoButton77.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton77.Name = "bb77"
        Me.AnalogInfoButton77.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton77.TabIndex = 651
        Me.AnalogInfoButton77.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton77.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton79
        '
        Me.AnalogInfoButton79.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton79.Image = CType(resources.GetObject("bb79.Image"), System.Drawing.Image)
        Me.AnalogInfoButton79.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton79.Location = New System.Drawing.Point(414, 367)
        Me.AnalogInfoButton79.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton79.Name = "bb79"
        Me.AnalogInfoButton79.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton79.TabIndex = 653
        Me.AnalogInfoButton79.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton79.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton78
        '
        Me.AnalogInfoButton78.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton78.Image = CType(resources.GetObject("bb78.Image"), System.Drawing.Image)
        Me.AnalogInfoButton78.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton78.Location = New System.Drawing.Point(449, 367)
        Me.AnalogInfoButton78.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton78.Name = "bb78"
        Me.AnalogInfoButton78.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton78.TabIndex = 652
        Me.AnalogInfoButton78.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton78.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton56
        '
        Me.AnalogInfoButton56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton56.Image = CType(resources.GetObject("bb56.Image"), System.Drawing.Image)
        Me.AnalogInfoButton56.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton56.Location = New System.Drawing.Point(659, 297)
        Me.AnalogInfoButton56.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton56.Name = "bb56"
        Me.AnalogInfoButton56.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton56.TabIndex = 630
        Me.AnalogInfoButton56.Text = "56"
        Me.AnalogInfoButton56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton56.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton57
        '
        Me.AnalogInfoButton57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton57.Image = CType(resources.GetObject("bb57.Image"), System.Drawing.Image)
        Me.AnalogInfoButton57.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton57.Location = New System.Drawing.Point(624, 297)
        Me.AnalogInfoButton57.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton57.Name = "bb57"
        Me.AnalogInfoButton57.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton57.TabIndex = 631
        Me.AnalogInfoButton57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton57.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton58
        '
        Me.AnalogInfoButton58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton58.Image = CType(resources.GetObject("bb58.Image"), System.Drawing.Image)
        Me.AnalogInfoButton58.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton58.Location = New System.Drawing.Point(589, 297)
        Me.AnalogInfoButton58.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton58.Name = "bb58"
        Me.AnalogInfoButton58.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton58.TabIndex = 632
        Me.AnalogInfoButton58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton58.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton59
        '
        Me.AnalogInfoButton59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton59.Image = CType(resources.GetObject("bb59.Image"), System.Drawing.Image)
        Me.AnalogInfoButton59.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton59.Location = New System.Drawing.Point(554, 297)
        Me.AnalogInfoButton59.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton59.Name = "bb59"
        Me.AnalogInfoButton59.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton59.TabIndex = 633
        Me.AnalogInfoButton59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton59.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton60
        '
        Me.AnalogInfoButton60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton60.Image = CType(resources.GetObject("bb60.Image"), System.Drawing.Image)
        Me.AnalogInfoButton60.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton60.Location = New System.Drawing.Point(519, 297)
        Me.AnalogInfoButton60.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton60.Name = "bb60"
        Me.AnalogInfoButton60.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton60.TabIndex = 634
        Me.AnalogInfoButton60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton60.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton61
        '
        Me.AnalogInfoButton61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton61.Image = CType(resources.GetObject("bb61.Image"), System.Drawing.Image)
        Me.AnalogInfoButton61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton61.Location = New System.Drawing.Point(484, 297)
        Me.AnalogInfoButton61.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton61.Name = "bb61"
        Me.AnalogInfoButton61.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton61.TabIndex = 635
        Me.AnalogInfoButton61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton61.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton63
        '
        Me.AnalogInfoButton63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton63.Image = CType(resources.GetObject("bb63.Image"), System.Drawing.Image)
        Me.AnalogInfoButton63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton63.Location = New System.Drawing.Point(414, 297)
        Me.AnalogInfoButton63.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton63.Name = "bb63"
        Me.AnalogInfoButton63.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton63.TabIndex = 637
        Me.AnalogInfoButton63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton63.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton62
        '
        Me.AnalogInfoButton62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton62.Image = CType(resources.GetObject("bb62.Image"), System.Drawing.Image)
        Me.AnalogInfoButton62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton62.Location = New System.Drawing.Point(449, 297)
        Me.AnalogInfoButton62.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton62.Name = "bb62"
        Me.AnalogInfoButton62.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton62.TabIndex = 636
        Me.AnalogInfoButton62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton62.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton48
        '
        Me.AnalogInfoButton48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton48.Image = CType(resources.GetObject("bb48.Image"), System.Drawing.Image)
        Me.AnalogInfoButton48.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton48.Location = New System.Drawing.Point(659, 262)
        Me.AnalogInfoButton48.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton48.Name = "bb48"
        Me.AnalogInfoButton48.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton48.TabIndex = 622
        Me.AnalogInfoButton48.Text = "48"
        Me.AnalogInfoButton48.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton48.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton49
        '
        Me.AnalogInfoButton49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton49.Image = CType(resources.GetObject("bb49.Image"), System.Drawing.Image)
        Me.AnalogInfoButton49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton49.Location = New System.Drawing.Point(624, 262)
        Me.AnalogInfoButton49.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton49.Name = "bb49"
        Me.AnalogInfoButton49.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton49.TabIndex = 623
        Me.AnalogInfoButton49.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton49.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton50
        '
        Me.AnalogInfoButton50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton50.Image = CType(resources.GetObject("bb50.Image"), System.Drawing.Image)
        Me.AnalogInfoButton50.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton50.Location = New System.Drawing.Point(589, 262)
        Me.AnalogInfoButton50.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton50.Name = "bb50"
        Me.AnalogInfoButton50.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton50.TabIndex = 624
        Me.AnalogInfoButton50.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton50.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton51
        '
        Me.AnalogInfoButton51.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton51.Image = CType(resources.GetObject("bb51.Image"), System.Drawing.Image)
        Me.AnalogInfoButton51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton51.Location = New System.Drawing.Point(554, 262)
        Me.AnalogInfoButton51.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton51.Name = "bb51"
        Me.AnalogInfoButton51.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton51.TabIndex = 625
        Me.AnalogInfoButton51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton51.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton52
        '
        Me.AnalogInfoButton52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton52.Image = CType(resources.GetObject("bb52.Image"), System.Drawing.Image)
        Me.AnalogInfoButton52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton52.Location = New System.Drawing.Point(519, 262)
        Me.AnalogInfoButton52.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton52.Name = "bb52"
        Me.AnalogInfoButton52.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton52.TabIndex = 626
        Me.AnalogInfoButton52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AnalogInfoButton52.UseVisualStyleBackColor = True
        '
        'AnalogInfoButton53
        '
        Me.AnalogInfoButton53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnalogInfoButton53.Image = CType(resources.GetObject("bb53.Image"), System.Drawing.Image)
        Me.AnalogInfoButton53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AnalogInfoButton53.Location = New System.Drawing.Point(484, 262)
        Me.AnalogInfoButton53.Margin = New System.Windows.Forms.Padding(2)
        Me.AnalogInfoButton53.Name = "bb53"
        Me.AnalogInfoButton53.Size = New System.Drawing.Size(36, 36)
        Me.AnalogInfoButton53.TabIndex = 627
        Me.AnalogInfoButton53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    End Sub
End Class
