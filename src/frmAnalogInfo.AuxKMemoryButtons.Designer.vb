Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.bb127.Image = CType(resources.GetObject("bb127.Image"), System.Drawing.Image)
        Me.bb127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb127.Location = New System.Drawing.Point(414, 577)
        Me.bb127.Margin = New System.Windows.Forms.Padding(2)
        Me.bb127.Name = "bb127"
        Me.bb127.Size = New System.Drawing.Size(36, 36)
        Me.bb127.TabIndex = 701
        Me.bb127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb127.UseVisualStyleBackColor = True
        '
        'bb126
        '
        Me.bb126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb126.Image = CType(resources.GetObject("bb126.Image"), System.Drawing.Image)
        Me.bb126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb126.Location = New System.Drawing.Point(449, 577)
        Me.bb126.Margin = New System.Windows.Forms.Padding(2)
        Me.bb126.Name = "bb126"
        Me.bb126.Size = New System.Drawing.Size(36, 36)
        Me.bb126.TabIndex = 700
        Me.bb126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb126.UseVisualStyleBackColor = True
        '
        'bb112
        '
        Me.bb112.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb112.Image = CType(resources.GetObject("bb112.Image"), System.Drawing.Image)
        Me.bb112.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb112.Location = New System.Drawing.Point(659, 542)
        Me.bb112.Margin = New System.Windows.Forms.Padding(2)
        Me.bb112.Name = "bb112"
        Me.bb112.Size = New System.Drawing.Size(36, 36)
        Me.bb112.TabIndex = 686
        Me.bb112.Text = "112"
        Me.bb112.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb112.UseVisualStyleBackColor = True
        '
        'bb113
        '
        Me.bb113.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb113.Image = CType(resources.GetObject("bb113.Image"), System.Drawing.Image)
        Me.bb113.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb113.Location = New System.Drawing.Point(624, 542)
        Me.bb113.Margin = New System.Windows.Forms.Padding(2)
        Me.bb113.Name = "bb113"
        Me.bb113.Size = New System.Drawing.Size(36, 36)
        Me.bb113.TabIndex = 687
        Me.bb113.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb113.UseVisualStyleBackColor = True
        '
        'bb114
        '
        Me.bb114.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb114.Image = CType(resources.GetObject("bb114.Image"), System.Drawing.Image)
        Me.bb114.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb114.Location = New System.Drawing.Point(589, 542)
        Me.bb114.Margin = New System.Windows.Forms.Padding(2)
        Me.bb114.Name = "bb114"
        Me.bb114.Size = New System.Drawing.Size(36, 36)
        Me.bb114.TabIndex = 688
        Me.bb114.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb114.UseVisualStyleBackColor = True
        '
        'bb115
        '
        Me.bb115.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb115.Image = CType(resources.GetObject("bb115.Image"), System.Drawing.Image)
        Me.bb115.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb115.Location = New System.Drawing.Point(554, 542)
        Me.bb115.Margin = New System.Windows.Forms.Padding(2)
        Me.bb115.Name = "bb115"
        Me.bb115.Size = New System.Drawing.Size(36, 36)
        Me.bb115.TabIndex = 689
        Me.bb115.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb115.UseVisualStyleBackColor = True
        '
        'bb116
        '
        Me.bb116.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb116.Image = CType(resources.GetObject("bb116.Image"), System.Drawing.Image)
        Me.bb116.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb116.Location = New System.Drawing.Point(519, 542)
        Me.bb116.Margin = New System.Windows.Forms.Padding(2)
        Me.bb116.Name = "bb116"
        Me.bb116.Size = New System.Drawing.Size(36, 36)
        Me.bb116.TabIndex = 690
        Me.bb116.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb116.UseVisualStyleBackColor = True
        '
        'bb117
        '
        Me.bb117.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb117.Image = CType(resources.GetObject("bb117.Image"), System.Drawing.Image)
        Me.bb117.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb117.Location = New System.Drawing.Point(484, 542)
        Me.bb117.Margin = New System.Windows.Forms.Padding(2)
        Me.bb117.Name = "bb117"
        Me.bb117.Size = New System.Drawing.Size(36, 36)
        Me.bb117.TabIndex = 691
        Me.bb117.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb117.UseVisualStyleBackColor = True
        '
        'bb119
        '
        Me.bb119.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb119.Image = CType(resources.GetObject("bb119.Image"), System.Drawing.Image)
        Me.bb119.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb119.Location = New System.Drawing.Point(414, 542)
        Me.bb119.Margin = New System.Windows.Forms.Padding(2)
        Me.bb119.Name = "bb119"
        Me.bb119.Size = New System.Drawing.Size(36, 36)
        Me.bb119.TabIndex = 693
        Me.bb119.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb119.UseVisualStyleBackColor = True
        '
        'bb118
        '
        Me.bb118.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb118.Image = CType(resources.GetObject("bb118.Image"), System.Drawing.Image)
        Me.bb118.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb118.Location = New System.Drawing.Point(449, 542)
        Me.bb118.Margin = New System.Windows.Forms.Padding(2)
        Me.bb118.Name = "bb118"
        Me.bb118.Size = New System.Drawing.Size(36, 36)
        Me.bb118.TabIndex = 692
        Me.bb118.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb118.UseVisualStyleBackColor = True
        '
        'bb104
        '
        Me.bb104.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb104.Image = CType(resources.GetObject("bb104.Image"), System.Drawing.Image)
        Me.bb104.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb104.Location = New System.Drawing.Point(659, 507)
        Me.bb104.Margin = New System.Windows.Forms.Padding(2)
        Me.bb104.Name = "bb104"
        Me.bb104.Size = New System.Drawing.Size(36, 36)
        Me.bb104.TabIndex = 678
        Me.bb104.Text = "104"
        Me.bb104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb104.UseVisualStyleBackColor = True
        '
        'bb105
        '
        Me.bb105.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb105.Image = CType(resources.GetObject("bb105.Image"), System.Drawing.Image)
        Me.bb105.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb105.Location = New System.Drawing.Point(624, 507)
        Me.bb105.Margin = New System.Windows.Forms.Padding(2)
        Me.bb105.Name = "bb105"
        Me.bb105.Size = New System.Drawing.Size(36, 36)
        Me.bb105.TabIndex = 679
        Me.bb105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb105.UseVisualStyleBackColor = True
        '
        'bb106
        '
        Me.bb106.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb106.Image = CType(resources.GetObject("bb106.Image"), System.Drawing.Image)
        Me.bb106.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb106.Location = New System.Drawing.Point(589, 507)
        Me.bb106.Margin = New System.Windows.Forms.Padding(2)
        Me.bb106.Name = "bb106"
        Me.bb106.Size = New System.Drawing.Size(36, 36)
        Me.bb106.TabIndex = 680
        Me.bb106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb106.UseVisualStyleBackColor = True
        '
        'bb107
        '
        Me.bb107.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb107.Image = CType(resources.GetObject("bb107.Image"), System.Drawing.Image)
        Me.bb107.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb107.Location = New System.Drawing.Point(554, 507)
        Me.bb107.Margin = New System.Windows.Forms.Padding(2)
        Me.bb107.Name = "bb107"
        Me.bb107.Size = New System.Drawing.Size(36, 36)
        Me.bb107.TabIndex = 681
        Me.bb107.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb107.UseVisualStyleBackColor = True
        '
        'bb108
        '
        Me.bb108.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb108.Image = CType(resources.GetObject("bb108.Image"), System.Drawing.Image)
        Me.bb108.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb108.Location = New System.Drawing.Point(519, 507)
        Me.bb108.Margin = New System.Windows.Forms.Padding(2)
        Me.bb108.Name = "bb108"
        Me.bb108.Size = New System.Drawing.Size(36, 36)
        Me.bb108.TabIndex = 682
        Me.bb108.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb108.UseVisualStyleBackColor = True
        '
        'bb109
        '
        Me.bb109.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb109.Image = CType(resources.GetObject("bb109.Image"), System.Drawing.Image)
        Me.bb109.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb109.Location = New System.Drawing.Point(484, 507)
        Me.bb109.Margin = New System.Windows.Forms.Padding(2)
        Me.bb109.Name = "bb109"
        Me.bb109.Size = New System.Drawing.Size(36, 36)
        Me.bb109.TabIndex = 683
        Me.bb109.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb109.UseVisualStyleBackColor = True
        '
        'bb111
        '
        Me.bb111.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb111.Image = CType(resources.GetObject("bb111.Image"), System.Drawing.Image)
        Me.bb111.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb111.Location = New System.Drawing.Point(414, 507)
        Me.bb111.Margin = New System.Windows.Forms.Padding(2)
        Me.bb111.Name = "bb111"
        Me.bb111.Size = New System.Drawing.Size(36, 36)
        Me.bb111.TabIndex = 685
        Me.bb111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb111.UseVisualStyleBackColor = True
        '
        'bb110
        '
        Me.bb110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb110.Image = CType(resources.GetObject("bb110.Image"), System.Drawing.Image)
        Me.bb110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb110.Location = New System.Drawing.Point(449, 507)
        Me.bb110.Margin = New System.Windows.Forms.Padding(2)
        Me.bb110.Name = "bb110"
        Me.bb110.Size = New System.Drawing.Size(36, 36)
        Me.bb110.TabIndex = 684
        Me.bb110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb110.UseVisualStyleBackColor = True
        '
        'bb96
        '
        Me.bb96.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb96.Image = CType(resources.GetObject("bb96.Image"), System.Drawing.Image)
        Me.bb96.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb96.Location = New System.Drawing.Point(659, 472)
        Me.bb96.Margin = New System.Windows.Forms.Padding(2)
        Me.bb96.Name = "bb96"
        Me.bb96.Size = New System.Drawing.Size(36, 36)
        Me.bb96.TabIndex = 670
        Me.bb96.Text = "96"
        Me.bb96.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb96.UseVisualStyleBackColor = True
        '
        'bb97
        '
        Me.bb97.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb97.Image = CType(resources.GetObject("bb97.Image"), System.Drawing.Image)
        Me.bb97.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb97.Location = New System.Drawing.Point(624, 472)
        Me.bb97.Margin = New System.Windows.Forms.Padding(2)
        Me.bb97.Name = "bb97"
        Me.bb97.Size = New System.Drawing.Size(36, 36)
        Me.bb97.TabIndex = 671
        Me.bb97.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb97.UseVisualStyleBackColor = True
        '
        'bb98
        '
        Me.bb98.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb98.Image = CType(resources.GetObject("bb98.Image"), System.Drawing.Image)
        Me.bb98.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb98.Location = New System.Drawing.Point(589, 472)
        Me.bb98.Margin = New System.Windows.Forms.Padding(2)
        Me.bb98.Name = "bb98"
        Me.bb98.Size = New System.Drawing.Size(36, 36)
        Me.bb98.TabIndex = 672
        Me.bb98.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb98.UseVisualStyleBackColor = True
        '
        'bb99
        '
        Me.bb99.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb99.Image = CType(resources.GetObject("bb99.Image"), System.Drawing.Image)
        Me.bb99.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb99.Location = New System.Drawing.Point(554, 472)
        Me.bb99.Margin = New System.Windows.Forms.Padding(2)
        Me.bb99.Name = "bb99"
        Me.bb99.Size = New System.Drawing.Size(36, 36)
        Me.bb99.TabIndex = 673
        Me.bb99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb99.UseVisualStyleBackColor = True
        '
        'bb100
        '
        Me.bb100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb100.Image = CType(resources.GetObject("bb100.Image"), System.Drawing.Image)
        Me.bb100.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb100.Location = New System.Drawing.Point(519, 472)
        Me.bb100.Margin = New System.Windows.Forms.Padding(2)
        Me.bb100.Name = "bb100"
        Me.bb100.Size = New System.Drawing.Size(36, 36)
        Me.bb100.TabIndex = 674
        Me.bb100.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb100.UseVisualStyleBackColor = True
        '
        'bb101
        '
        Me.bb101.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb101.Image = CType(resources.GetObject("bb101.Image"), System.Drawing.Image)
        Me.bb101.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb101.Location = New System.Drawing.Point(484, 472)
        Me.bb101.Margin = New System.Windows.Forms.Padding(2)
        Me.bb101.Name = "bb101"
        Me.bb101.Size = New System.Drawing.Size(36, 36)
        Me.bb101.TabIndex = 675
        Me.bb101.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb101.UseVisualStyleBackColor = True
        '
        'bb103
        '
        Me.bb103.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb103.Image = CType(resources.GetObject("bb103.Image"), System.Drawing.Image)
        Me.bb103.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb103.Location = New System.Drawing.Point(414, 472)
        Me.bb103.Margin = New System.Windows.Forms.Padding(2)
        Me.bb103.Name = "bb103"
        Me.bb103.Size = New System.Drawing.Size(36, 36)
        Me.bb103.TabIndex = 677
        Me.bb103.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb103.UseVisualStyleBackColor = True
        '
        'bb102
        '
        Me.bb102.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb102.Image = CType(resources.GetObject("bb102.Image"), System.Drawing.Image)
        Me.bb102.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb102.Location = New System.Drawing.Point(449, 472)
        Me.bb102.Margin = New System.Windows.Forms.Padding(2)
        Me.bb102.Name = "bb102"
        Me.bb102.Size = New System.Drawing.Size(36, 36)
        Me.bb102.TabIndex = 676
        Me.bb102.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb102.UseVisualStyleBackColor = True
        '
        'bb88
        '
        Me.bb88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb88.Image = CType(resources.GetObject("bb88.Image"), System.Drawing.Image)
        Me.bb88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb88.Location = New System.Drawing.Point(659, 437)
        Me.bb88.Margin = New System.Windows.Forms.Padding(2)
        Me.bb88.Name = "bb88"
        Me.bb88.Size = New System.Drawing.Size(36, 36)
        Me.bb88.TabIndex = 662
        Me.bb88.Text = "88"
        Me.bb88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb88.UseVisualStyleBackColor = True
        '
        'bb89
        '
        Me.bb89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb89.Image = CType(resources.GetObject("bb89.Image"), System.Drawing.Image)
        Me.bb89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb89.Location = New System.Drawing.Point(624, 437)
        Me.bb89.Margin = New System.Windows.Forms.Padding(2)
        Me.bb89.Name = "bb89"
        Me.bb89.Size = New System.Drawing.Size(36, 36)
        Me.bb89.TabIndex = 663
        Me.bb89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb89.UseVisualStyleBackColor = True
        '
        'bb90
        '
        Me.bb90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb90.Image = CType(resources.GetObject("bb90.Image"), System.Drawing.Image)
        Me.bb90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb90.Location = New System.Drawing.Point(589, 437)
        Me.bb90.Margin = New System.Windows.Forms.Padding(2)
        Me.bb90.Name = "bb90"
        Me.bb90.Size = New System.Drawing.Size(36, 36)
        Me.bb90.TabIndex = 664
        Me.bb90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb90.UseVisualStyleBackColor = True
        '
        'bb91
        '
        Me.bb91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb91.Image = CType(resources.GetObject("bb91.Image"), System.Drawing.Image)
        Me.bb91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb91.Location = New System.Drawing.Point(554, 437)
        Me.bb91.Margin = New System.Windows.Forms.Padding(2)
        Me.bb91.Name = "bb91"
        Me.bb91.Size = New System.Drawing.Size(36, 36)
        Me.bb91.TabIndex = 665
        Me.bb91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb91.UseVisualStyleBackColor = True
        '
        'bb92
        '
        Me.bb92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb92.Image = CType(resources.GetObject("bb92.Image"), System.Drawing.Image)
        Me.bb92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb92.Location = New System.Drawing.Point(519, 437)
        Me.bb92.Margin = New System.Windows.Forms.Padding(2)
        Me.bb92.Name = "bb92"
        Me.bb92.Size = New System.Drawing.Size(36, 36)
        Me.bb92.TabIndex = 666
        Me.bb92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb92.UseVisualStyleBackColor = True
        '
        'bb93
        '
        Me.bb93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb93.Image = CType(resources.GetObject("bb93.Image"), System.Drawing.Image)
        Me.bb93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb93.Location = New System.Drawing.Point(484, 437)
        Me.bb93.Margin = New System.Windows.Forms.Padding(2)
        Me.bb93.Name = "bb93"
        Me.bb93.Size = New System.Drawing.Size(36, 36)
        Me.bb93.TabIndex = 667
        Me.bb93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb93.UseVisualStyleBackColor = True
        '
        'bb95
        '
        Me.bb95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb95.Image = CType(resources.GetObject("bb95.Image"), System.Drawing.Image)
        Me.bb95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb95.Location = New System.Drawing.Point(414, 437)
        Me.bb95.Margin = New System.Windows.Forms.Padding(2)
        Me.bb95.Name = "bb95"
        Me.bb95.Size = New System.Drawing.Size(36, 36)
        Me.bb95.TabIndex = 669
        Me.bb95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb95.UseVisualStyleBackColor = True
        '
        'bb94
        '
        Me.bb94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb94.Image = CType(resources.GetObject("bb94.Image"), System.Drawing.Image)
        Me.bb94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb94.Location = New System.Drawing.Point(449, 437)
        Me.bb94.Margin = New System.Windows.Forms.Padding(2)
        Me.bb94.Name = "bb94"
        Me.bb94.Size = New System.Drawing.Size(36, 36)
        Me.bb94.TabIndex = 668
        Me.bb94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb94.UseVisualStyleBackColor = True
        '
        'bb80
        '
        Me.bb80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb80.Image = CType(resources.GetObject("bb80.Image"), System.Drawing.Image)
        Me.bb80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb80.Location = New System.Drawing.Point(659, 402)
        Me.bb80.Margin = New System.Windows.Forms.Padding(2)
        Me.bb80.Name = "bb80"
        Me.bb80.Size = New System.Drawing.Size(36, 36)
        Me.bb80.TabIndex = 654
        Me.bb80.Text = "80"
        Me.bb80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb80.UseVisualStyleBackColor = True
        '
        'bb81
        '
        Me.bb81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb81.Image = CType(resources.GetObject("bb81.Image"), System.Drawing.Image)
        Me.bb81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb81.Location = New System.Drawing.Point(624, 402)
        Me.bb81.Margin = New System.Windows.Forms.Padding(2)
        Me.bb81.Name = "bb81"
        Me.bb81.Size = New System.Drawing.Size(36, 36)
        Me.bb81.TabIndex = 655
        Me.bb81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb81.UseVisualStyleBackColor = True
        '
        'bb82
        '
        Me.bb82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb82.Image = CType(resources.GetObject("bb82.Image"), System.Drawing.Image)
        Me.bb82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb82.Location = New System.Drawing.Point(589, 402)
        Me.bb82.Margin = New System.Windows.Forms.Padding(2)
        Me.bb82.Name = "bb82"
        Me.bb82.Size = New System.Drawing.Size(36, 36)
        Me.bb82.TabIndex = 656
        Me.bb82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb82.UseVisualStyleBackColor = True
        '
        'bb83
        '
        Me.bb83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb83.Image = CType(resources.GetObject("bb83.Image"), System.Drawing.Image)
        Me.bb83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb83.Location = New System.Drawing.Point(554, 402)
        Me.bb83.Margin = New System.Windows.Forms.Padding(2)
        Me.bb83.Name = "bb83"
        Me.bb83.Size = New System.Drawing.Size(36, 36)
        Me.bb83.TabIndex = 657
        Me.bb83.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb83.UseVisualStyleBackColor = True
        '
        'bb84
        '
        Me.bb84.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb84.Image = CType(resources.GetObject("bb84.Image"), System.Drawing.Image)
        Me.bb84.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb84.Location = New System.Drawing.Point(519, 402)
        Me.bb84.Margin = New System.Windows.Forms.Padding(2)
        Me.bb84.Name = "bb84"
        Me.bb84.Size = New System.Drawing.Size(36, 36)
        Me.bb84.TabIndex = 658
        Me.bb84.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb84.UseVisualStyleBackColor = True
        '
        'bb85
        '
        Me.bb85.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb85.Image = CType(resources.GetObject("bb85.Image"), System.Drawing.Image)
        Me.bb85.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb85.Location = New System.Drawing.Point(484, 402)
        Me.bb85.Margin = New System.Windows.Forms.Padding(2)
        Me.bb85.Name = "bb85"
        Me.bb85.Size = New System.Drawing.Size(36, 36)
        Me.bb85.TabIndex = 659
        Me.bb85.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb85.UseVisualStyleBackColor = True
        '
        'bb87
        '
        Me.bb87.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb87.Image = CType(resources.GetObject("bb87.Image"), System.Drawing.Image)
        Me.bb87.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb87.Location = New System.Drawing.Point(414, 402)
        Me.bb87.Margin = New System.Windows.Forms.Padding(2)
        Me.bb87.Name = "bb87"
        Me.bb87.Size = New System.Drawing.Size(36, 36)
        Me.bb87.TabIndex = 661
        Me.bb87.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb87.UseVisualStyleBackColor = True
        '
        'bb86
        '
        Me.bb86.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb86.Image = CType(resources.GetObject("bb86.Image"), System.Drawing.Image)
        Me.bb86.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb86.Location = New System.Drawing.Point(449, 402)
        Me.bb86.Margin = New System.Windows.Forms.Padding(2)
        Me.bb86.Name = "bb86"
        Me.bb86.Size = New System.Drawing.Size(36, 36)
        Me.bb86.TabIndex = 660
        Me.bb86.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb86.UseVisualStyleBackColor = True
        '
        'bb64
        '
        Me.bb64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb64.Image = CType(resources.GetObject("bb64.Image"), System.Drawing.Image)
        Me.bb64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb64.Location = New System.Drawing.Point(659, 332)
        Me.bb64.Margin = New System.Windows.Forms.Padding(2)
        Me.bb64.Name = "bb64"
        Me.bb64.Size = New System.Drawing.Size(36, 36)
        Me.bb64.TabIndex = 638
        Me.bb64.Text = "64"
        Me.bb64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb64.UseVisualStyleBackColor = True
        '
        'bb65
        '
        Me.bb65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb65.Image = CType(resources.GetObject("bb65.Image"), System.Drawing.Image)
        Me.bb65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb65.Location = New System.Drawing.Point(624, 332)
        Me.bb65.Margin = New System.Windows.Forms.Padding(2)
        Me.bb65.Name = "bb65"
        Me.bb65.Size = New System.Drawing.Size(36, 36)
        Me.bb65.TabIndex = 639
        Me.bb65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb65.UseVisualStyleBackColor = True
        '
        'bb66
        '
        Me.bb66.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb66.Image = CType(resources.GetObject("bb66.Image"), System.Drawing.Image)
        Me.bb66.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb66.Location = New System.Drawing.Point(589, 332)
        Me.bb66.Margin = New System.Windows.Forms.Padding(2)
        Me.bb66.Name = "bb66"
        Me.bb66.Size = New System.Drawing.Size(36, 36)
        Me.bb66.TabIndex = 640
        Me.bb66.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb66.UseVisualStyleBackColor = True
        '
        'bb67
        '
        Me.bb67.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb67.Image = CType(resources.GetObject("bb67.Image"), System.Drawing.Image)
        Me.bb67.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb67.Location = New System.Drawing.Point(554, 332)
        Me.bb67.Margin = New System.Windows.Forms.Padding(2)
        Me.bb67.Name = "bb67"
        Me.bb67.Size = New System.Drawing.Size(36, 36)
        Me.bb67.TabIndex = 641
        Me.bb67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb67.UseVisualStyleBackColor = True
        '
        'bb68
        '
        Me.bb68.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb68.Image = CType(resources.GetObject("bb68.Image"), System.Drawing.Image)
        Me.bb68.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb68.Location = New System.Drawing.Point(519, 332)
        Me.bb68.Margin = New System.Windows.Forms.Padding(2)
        Me.bb68.Name = "bb68"
        Me.bb68.Size = New System.Drawing.Size(36, 36)
        Me.bb68.TabIndex = 642
        Me.bb68.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb68.UseVisualStyleBackColor = True
        '
        'bb69
        '
        Me.bb69.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb69.Image = CType(resources.GetObject("bb69.Image"), System.Drawing.Image)
        Me.bb69.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb69.Location = New System.Drawing.Point(484, 332)
        Me.bb69.Margin = New System.Windows.Forms.Padding(2)
        Me.bb69.Name = "bb69"
        Me.bb69.Size = New System.Drawing.Size(36, 36)
        Me.bb69.TabIndex = 643
        Me.bb69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb69.UseVisualStyleBackColor = True
        '
        'bb71
        '
        Me.bb71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb71.Image = CType(resources.GetObject("bb71.Image"), System.Drawing.Image)
        Me.bb71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb71.Location = New System.Drawing.Point(414, 332)
        Me.bb71.Margin = New System.Windows.Forms.Padding(2)
        Me.bb71.Name = "bb71"
        Me.bb71.Size = New System.Drawing.Size(36, 36)
        Me.bb71.TabIndex = 645
        Me.bb71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb71.UseVisualStyleBackColor = True
        '
        'bb70
        '
        Me.bb70.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb70.Image = CType(resources.GetObject("bb70.Image"), System.Drawing.Image)
        Me.bb70.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb70.Location = New System.Drawing.Point(449, 332)
        Me.bb70.Margin = New System.Windows.Forms.Padding(2)
        Me.bb70.Name = "bb70"
        Me.bb70.Size = New System.Drawing.Size(36, 36)
        Me.bb70.TabIndex = 644
        Me.bb70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb70.UseVisualStyleBackColor = True
        '
        'bb72
        '
        Me.bb72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb72.Image = CType(resources.GetObject("bb72.Image"), System.Drawing.Image)
        Me.bb72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb72.Location = New System.Drawing.Point(659, 367)
        Me.bb72.Margin = New System.Windows.Forms.Padding(2)
        Me.bb72.Name = "bb72"
        Me.bb72.Size = New System.Drawing.Size(36, 36)
        Me.bb72.TabIndex = 646
        Me.bb72.Text = "72"
        Me.bb72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb72.UseVisualStyleBackColor = True
        '
        'bb73
        '
        Me.bb73.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb73.Image = CType(resources.GetObject("bb73.Image"), System.Drawing.Image)
        Me.bb73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb73.Location = New System.Drawing.Point(624, 367)
        Me.bb73.Margin = New System.Windows.Forms.Padding(2)
        Me.bb73.Name = "bb73"
        Me.bb73.Size = New System.Drawing.Size(36, 36)
        Me.bb73.TabIndex = 647
        Me.bb73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb73.UseVisualStyleBackColor = True
        '
        'bb74
        '
        Me.bb74.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb74.Image = CType(resources.GetObject("bb74.Image"), System.Drawing.Image)
        Me.bb74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb74.Location = New System.Drawing.Point(589, 367)
        Me.bb74.Margin = New System.Windows.Forms.Padding(2)
        Me.bb74.Name = "bb74"
        Me.bb74.Size = New System.Drawing.Size(36, 36)
        Me.bb74.TabIndex = 648
        Me.bb74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb74.UseVisualStyleBackColor = True
        '
        'bb75
        '
        Me.bb75.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb75.Image = CType(resources.GetObject("bb75.Image"), System.Drawing.Image)
        Me.bb75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb75.Location = New System.Drawing.Point(554, 367)
        Me.bb75.Margin = New System.Windows.Forms.Padding(2)
        Me.bb75.Name = "bb75"
        Me.bb75.Size = New System.Drawing.Size(36, 36)
        Me.bb75.TabIndex = 649
        Me.bb75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb75.UseVisualStyleBackColor = True
        '
        'bb76
        '
        Me.bb76.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb76.Image = CType(resources.GetObject("bb76.Image"), System.Drawing.Image)
        Me.bb76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb76.Location = New System.Drawing.Point(519, 367)
        Me.bb76.Margin = New System.Windows.Forms.Padding(2)
        Me.bb76.Name = "bb76"
        Me.bb76.Size = New System.Drawing.Size(36, 36)
        Me.bb76.TabIndex = 650
        Me.bb76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb76.UseVisualStyleBackColor = True
        '
        'bb77
        '
        Me.bb77.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb77.Image = CType(resources.GetObject("bb77.Image"), System.Drawing.Image)
        Me.bb77.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb77.Location = New System.Drawing.Point(484, 367)
        Me.bb77.Margin = New System.Windows.Forms.Padding(2)
        Me.bb77.Name = "bb77"
        Me.bb77.Size = New System.Drawing.Size(36, 36)
        Me.bb77.TabIndex = 651
        Me.bb77.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb77.UseVisualStyleBackColor = True
        '
        'bb79
        '
        Me.bb79.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb79.Image = CType(resources.GetObject("bb79.Image"), System.Drawing.Image)
        Me.bb79.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb79.Location = New System.Drawing.Point(414, 367)
        Me.bb79.Margin = New System.Windows.Forms.Padding(2)
        Me.bb79.Name = "bb79"
        Me.bb79.Size = New System.Drawing.Size(36, 36)
        Me.bb79.TabIndex = 653
        Me.bb79.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb79.UseVisualStyleBackColor = True
        '
        'bb78
        '
        Me.bb78.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb78.Image = CType(resources.GetObject("bb78.Image"), System.Drawing.Image)
        Me.bb78.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb78.Location = New System.Drawing.Point(449, 367)
        Me.bb78.Margin = New System.Windows.Forms.Padding(2)
        Me.bb78.Name = "bb78"
        Me.bb78.Size = New System.Drawing.Size(36, 36)
        Me.bb78.TabIndex = 652
        Me.bb78.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb78.UseVisualStyleBackColor = True
        '
        'bb56
        '
        Me.bb56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb56.Image = CType(resources.GetObject("bb56.Image"), System.Drawing.Image)
        Me.bb56.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb56.Location = New System.Drawing.Point(659, 297)
        Me.bb56.Margin = New System.Windows.Forms.Padding(2)
        Me.bb56.Name = "bb56"
        Me.bb56.Size = New System.Drawing.Size(36, 36)
        Me.bb56.TabIndex = 630
        Me.bb56.Text = "56"
        Me.bb56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb56.UseVisualStyleBackColor = True
        '
        'bb57
        '
        Me.bb57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb57.Image = CType(resources.GetObject("bb57.Image"), System.Drawing.Image)
        Me.bb57.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb57.Location = New System.Drawing.Point(624, 297)
        Me.bb57.Margin = New System.Windows.Forms.Padding(2)
        Me.bb57.Name = "bb57"
        Me.bb57.Size = New System.Drawing.Size(36, 36)
        Me.bb57.TabIndex = 631
        Me.bb57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb57.UseVisualStyleBackColor = True
        '
        'bb58
        '
        Me.bb58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb58.Image = CType(resources.GetObject("bb58.Image"), System.Drawing.Image)
        Me.bb58.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb58.Location = New System.Drawing.Point(589, 297)
        Me.bb58.Margin = New System.Windows.Forms.Padding(2)
        Me.bb58.Name = "bb58"
        Me.bb58.Size = New System.Drawing.Size(36, 36)
        Me.bb58.TabIndex = 632
        Me.bb58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb58.UseVisualStyleBackColor = True
        '
        'bb59
        '
        Me.bb59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb59.Image = CType(resources.GetObject("bb59.Image"), System.Drawing.Image)
        Me.bb59.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb59.Location = New System.Drawing.Point(554, 297)
        Me.bb59.Margin = New System.Windows.Forms.Padding(2)
        Me.bb59.Name = "bb59"
        Me.bb59.Size = New System.Drawing.Size(36, 36)
        Me.bb59.TabIndex = 633
        Me.bb59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb59.UseVisualStyleBackColor = True
        '
        'bb60
        '
        Me.bb60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb60.Image = CType(resources.GetObject("bb60.Image"), System.Drawing.Image)
        Me.bb60.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb60.Location = New System.Drawing.Point(519, 297)
        Me.bb60.Margin = New System.Windows.Forms.Padding(2)
        Me.bb60.Name = "bb60"
        Me.bb60.Size = New System.Drawing.Size(36, 36)
        Me.bb60.TabIndex = 634
        Me.bb60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb60.UseVisualStyleBackColor = True
        '
        'bb61
        '
        Me.bb61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb61.Image = CType(resources.GetObject("bb61.Image"), System.Drawing.Image)
        Me.bb61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb61.Location = New System.Drawing.Point(484, 297)
        Me.bb61.Margin = New System.Windows.Forms.Padding(2)
        Me.bb61.Name = "bb61"
        Me.bb61.Size = New System.Drawing.Size(36, 36)
        Me.bb61.TabIndex = 635
        Me.bb61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb61.UseVisualStyleBackColor = True
        '
        'bb63
        '
        Me.bb63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb63.Image = CType(resources.GetObject("bb63.Image"), System.Drawing.Image)
        Me.bb63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb63.Location = New System.Drawing.Point(414, 297)
        Me.bb63.Margin = New System.Windows.Forms.Padding(2)
        Me.bb63.Name = "bb63"
        Me.bb63.Size = New System.Drawing.Size(36, 36)
        Me.bb63.TabIndex = 637
        Me.bb63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb63.UseVisualStyleBackColor = True
        '
        'bb62
        '
        Me.bb62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb62.Image = CType(resources.GetObject("bb62.Image"), System.Drawing.Image)
        Me.bb62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb62.Location = New System.Drawing.Point(449, 297)
        Me.bb62.Margin = New System.Windows.Forms.Padding(2)
        Me.bb62.Name = "bb62"
        Me.bb62.Size = New System.Drawing.Size(36, 36)
        Me.bb62.TabIndex = 636
        Me.bb62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb62.UseVisualStyleBackColor = True
        '
        'bb48
        '
        Me.bb48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb48.Image = CType(resources.GetObject("bb48.Image"), System.Drawing.Image)
        Me.bb48.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb48.Location = New System.Drawing.Point(659, 262)
        Me.bb48.Margin = New System.Windows.Forms.Padding(2)
        Me.bb48.Name = "bb48"
        Me.bb48.Size = New System.Drawing.Size(36, 36)
        Me.bb48.TabIndex = 622
        Me.bb48.Text = "48"
        Me.bb48.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb48.UseVisualStyleBackColor = True
        '
        'bb49
        '
        Me.bb49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb49.Image = CType(resources.GetObject("bb49.Image"), System.Drawing.Image)
        Me.bb49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb49.Location = New System.Drawing.Point(624, 262)
        Me.bb49.Margin = New System.Windows.Forms.Padding(2)
        Me.bb49.Name = "bb49"
        Me.bb49.Size = New System.Drawing.Size(36, 36)
        Me.bb49.TabIndex = 623
        Me.bb49.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb49.UseVisualStyleBackColor = True
        '
        'bb50
        '
        Me.bb50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb50.Image = CType(resources.GetObject("bb50.Image"), System.Drawing.Image)
        Me.bb50.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb50.Location = New System.Drawing.Point(589, 262)
        Me.bb50.Margin = New System.Windows.Forms.Padding(2)
        Me.bb50.Name = "bb50"
        Me.bb50.Size = New System.Drawing.Size(36, 36)
        Me.bb50.TabIndex = 624
        Me.bb50.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb50.UseVisualStyleBackColor = True
        '
        'bb51
        '
        Me.bb51.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb51.Image = CType(resources.GetObject("bb51.Image"), System.Drawing.Image)
        Me.bb51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb51.Location = New System.Drawing.Point(554, 262)
        Me.bb51.Margin = New System.Windows.Forms.Padding(2)
        Me.bb51.Name = "bb51"
        Me.bb51.Size = New System.Drawing.Size(36, 36)
        Me.bb51.TabIndex = 625
        Me.bb51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb51.UseVisualStyleBackColor = True
        '
        'bb52
        '
        Me.bb52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb52.Image = CType(resources.GetObject("bb52.Image"), System.Drawing.Image)
        Me.bb52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb52.Location = New System.Drawing.Point(519, 262)
        Me.bb52.Margin = New System.Windows.Forms.Padding(2)
        Me.bb52.Name = "bb52"
        Me.bb52.Size = New System.Drawing.Size(36, 36)
        Me.bb52.TabIndex = 626
        Me.bb52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb52.UseVisualStyleBackColor = True
        '
        'bb53
        '
        Me.bb53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb53.Image = CType(resources.GetObject("bb53.Image"), System.Drawing.Image)
        Me.bb53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb53.Location = New System.Drawing.Point(484, 262)
        Me.bb53.Margin = New System.Windows.Forms.Padding(2)
        Me.bb53.Name = "bb53"
        Me.bb53.Size = New System.Drawing.Size(36, 36)
        Me.bb53.TabIndex = 627
        Me.bb53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    End Sub
End Class
