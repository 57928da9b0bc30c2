Partial Public Class frm1060NFlag
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1060NFlag))
        Me.FlagButton120 = New System.Windows.Forms.Button
        Me.FlagButton121 = New System.Windows.Forms.Button
        Me.FlagButton122 = New System.Windows.Forms.Button
        Me.FlagButton123 = New System.Windows.Forms.Button
        Me.FlagButton124 = New System.Windows.Forms.Button
        Me.FlagButton125 = New System.Windows.Forms.Button
        Me.FlagButton127 = New System.Windows.Forms.Button
        Me.FlagButton126 = New System.Windows.Forms.Button
        Me.FlagButton112 = New System.Windows.Forms.Button
        Me.FlagButton113 = New System.Windows.Forms.Button
        Me.FlagButton114 = New System.Windows.Forms.Button
        Me.FlagButton115 = New System.Windows.Forms.Button
        Me.FlagButton116 = New System.Windows.Forms.Button
        Me.FlagButton117 = New System.Windows.Forms.Button
        Me.FlagButton119 = New System.Windows.Forms.Button
        Me.FlagButton118 = New System.Windows.Forms.Button
        Me.FlagButton104 = New System.Windows.Forms.Button
        Me.FlagButton105 = New System.Windows.Forms.Button
        Me.FlagButton106 = New System.Windows.Forms.Button
        Me.FlagButton107 = New System.Windows.Forms.Button
        Me.FlagButton108 = New System.Windows.Forms.Button
        Me.FlagButton109 = New System.Windows.Forms.Button
        Me.FlagButton111 = New System.Windows.Forms.Button
        Me.FlagButton110 = New System.Windows.Forms.Button
        Me.FlagButton96 = New System.Windows.Forms.Button
        Me.FlagButton97 = New System.Windows.Forms.Button
        Me.FlagButton98 = New System.Windows.Forms.Button
        Me.FlagButton99 = New System.Windows.Forms.Button
        Me.FlagButton100 = New System.Windows.Forms.Button
        Me.FlagButton101 = New System.Windows.Forms.Button
        Me.FlagButton103 = New System.Windows.Forms.Button
        Me.FlagButton102 = New System.Windows.Forms.Button
        Me.FlagButton88 = New System.Windows.Forms.Button
        Me.FlagButton89 = New System.Windows.Forms.Button
        Me.FlagButton90 = New System.Windows.Forms.Button
        Me.FlagButton91 = New System.Windows.Forms.Button
        Me.FlagButton92 = New System.Windows.Forms.Button
        Me.FlagButton93 = New System.Windows.Forms.Button
        Me.FlagButton95 = New System.Windows.Forms.Button
        Me.FlagButton94 = New System.Windows.Forms.Button
        Me.FlagButton80 = New System.Windows.Forms.Button
        Me.FlagButton81 = New System.Windows.Forms.Button
        Me.FlagButton82 = New System.Windows.Forms.Button
        Me.FlagButton83 = New System.Windows.Forms.Button
        Me.FlagButton84 = New System.Windows.Forms.Button
        Me.FlagButton85 = New System.Windows.Forms.Button
        Me.FlagButton87 = New System.Windows.Forms.Button
        Me.FlagButton86 = New System.Windows.Forms.Button
        Me.FlagButton64 = New System.Windows.Forms.Button
        Me.FlagButton65 = New System.Windows.Forms.Button
        Me.FlagButton66 = New System.Windows.Forms.Button
        Me.FlagButton67 = New System.Windows.Forms.Button
        Me.FlagButton68 = New System.Windows.Forms.Button
        Me.FlagButton69 = New System.Windows.Forms.Button
        Me.FlagButton71 = New System.Windows.Forms.Button
        Me.FlagButton70 = New System.Windows.Forms.Button
        Me.FlagButton72 = New System.Windows.Forms.Button
        Me.FlagButton73 = New System.Windows.Forms.Button
        Me.FlagButton74 = New System.Windows.Forms.Button
        Me.FlagButton75 = New System.Windows.Forms.Button
        Me.FlagButton76 = New System.Windows.Forms.Button
        Me.FlagButton77 = New System.Windows.Forms.Button
        Me.FlagButton79 = New System.Windows.Forms.Button
        Me.FlagButton78 = New System.Windows.Forms.Button
        Me.FlagButton56 = New System.Windows.Forms.Button
        Me.FlagButton57 = New System.Windows.Forms.Button
        Me.FlagButton58 = New System.Windows.Forms.Button
        Me.FlagButton59 = New System.Windows.Forms.Button
        Me.FlagButton60 = New System.Windows.Forms.Button
        Me.FlagButton61 = New System.Windows.Forms.Button
        Me.FlagButton63 = New System.Windows.Forms.Button
        Me.FlagButton62 = New System.Windows.Forms.Button
        Me.FlagButton48 = New System.Windows.Forms.Button
        Me.FlagButton49 = New System.Windows.Forms.Button
        Me.FlagButton50 = New System.Windows.Forms.Button
        Me.FlagButton51 = New System.Windows.Forms.Button
        Me.FlagButton52 = New System.Windows.Forms.Button
        Me.FlagButton53 = New System.Windows.Forms.Button
        Me.FlagButton55 = New System.Windows.Forms.Button
        Me.FlagButton54 = New System.Windows.Forms.Button
        Me.FlagButton40 = New System.Windows.Forms.Button
        Me.FlagButton41 = New System.Windows.Forms.Button
        Me.FlagButton42 = New System.Windows.Forms.Button
        Me.FlagButton43 = New System.Windows.Forms.Button
        Me.FlagButton44 = New System.Windows.Forms.Button
        Me.FlagButton45 = New System.Windows.Forms.Button
        Me.FlagButton47 = New System.Windows.Forms.Button
        Me.FlagButton46 = New System.Windows.Forms.Button
        Me.FlagButton32 = New System.Windows.Forms.Button
        Me.FlagButton33 = New System.Windows.Forms.Button
        Me.FlagButton34 = New System.Windows.Forms.Button
        Me.FlagButton35 = New System.Windows.Forms.Button
        Me.FlagButton36 = New System.Windows.Forms.Button
        Me.FlagButton37 = New System.Windows.Forms.Button
        Me.FlagButton39 = New System.Windows.Forms.Button
        Me.FlagButton38 = New System.Windows.Forms.Button
        Me.FlagButton24 = New System.Windows.Forms.Button
        Me.FlagButton25 = New System.Windows.Forms.Button
        Me.FlagButton26 = New System.Windows.Forms.Button
        Me.FlagButton27 = New System.Windows.Forms.Button
        Me.FlagButton28 = New System.Windows.Forms.Button
        Me.FlagButton29 = New System.Windows.Forms.Button
        Me.FlagButton31 = New System.Windows.Forms.Button
        Me.FlagButton30 = New System.Windows.Forms.Button
        Me.FlagButton16 = New System.Windows.Forms.Button
        Me.FlagButton17 = New System.Windows.Forms.Button
        Me.bb18 = New System.Windows.Forms.Button
        Me.bb19 = New System.Windows.Forms.Button
        Me.bb20 = New System.Windows.Forms.Button
        Me.bb21 = New System.Windows.Forms.Button
        Me.bb23 = New System.Windows.Forms.Button
        Me.bb22 = New System.Windows.Forms.Button
        Me.bb8 = New System.Windows.Forms.Button
        Me.bb9 = New System.Windows.Forms.Button
        Me.bb10 = New System.Windows.Forms.Button
        Me.bb11 = New System.Windows.Forms.Button
        Me.bb12 = New System.Windows.Forms.Button
        Me.bb13 = New System.Windows.Forms.Button
        Me.bb15 = New System.Windows.Forms.Button
        Me.bb14 = New System.Windows.Forms.Button
        Me.bb0 = New System.Windows.Forms.Button
        Me.bb1 = New System.Windows.Forms.Button
        Me.bb2 = New System.Windows.Forms.Button
        Me.bb3 = New System.Windows.Forms.Button
        Me.bb4 = New System.Windows.Forms.Button
        Me.bb5 = New System.Windows.Forms.Button
        Me.bb7 = New System.Windows.Forms.Button
        Me.bb6 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'FlagButton120
        '
        Me.FlagButton120.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton120.Image = CType(resources.GetObject("bb120.Image"), System.Drawing.Image)
        Me.FlagButton120.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton120.Location = New System.Drawing.Point(279, 287)
        Me.FlagButton120.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton120.Name = "bb120"
        Me.FlagButton120.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton120.TabIndex = 822
        Me.FlagButton120.Text = "120"
        Me.FlagButton120.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton120.UseVisualStyleBackColor = True
        '
        'FlagButton121
        '
        Me.FlagButton121.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton121.Image = CType(resources.GetObject("bb121.Image"), System.Drawing.Image)
        Me.FlagButton121.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton121.Location = New System.Drawing.Point(243, 287)
        Me.FlagButton121.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton121.Name = "bb121"
        Me.FlagButton121.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton121.TabIndex = 823
        Me.FlagButton121.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton121.UseVisualStyleBackColor = True
        '
        'FlagButton122
        '
        Me.FlagButton122.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton122.Image = CType(resources.GetObject("bb122.Image"), System.Drawing.Image)
        Me.FlagButton122.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton122.Location = New System.Drawing.Point(207, 287)
        Me.FlagButton122.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton122.Name = "bb122"
        Me.FlagButton122.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton122.TabIndex = 824
        Me.FlagButton122.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton122.UseVisualStyleBackColor = True
        '
        'FlagButton123
        '
        Me.FlagButton123.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton123.Image = CType(resources.GetObject("bb123.Image"), System.Drawing.Image)
        Me.FlagButton123.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton123.Location = New System.Drawing.Point(171, 287)
        Me.FlagButton123.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton123.Name = "bb123"
        Me.FlagButton123.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton123.TabIndex = 825
        Me.FlagButton123.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton123.UseVisualStyleBackColor = True
        '
        'FlagButton124
        '
        Me.FlagButton124.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton124.Image = CType(resources.GetObject("bb124.Image"), System.Drawing.Image)
        Me.FlagButton124.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton124.Location = New System.Drawing.Point(135, 287)
        Me.FlagButton124.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton124.Name = "bb124"
        Me.FlagButton124.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton124.TabIndex = 826
        Me.FlagButton124.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton124.UseVisualStyleBackColor = True
        '
        'FlagButton125
        '
        Me.FlagButton125.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton125.Image = CType(resources.GetObject("bb125.Image"), System.Drawing.Image)
        Me.FlagButton125.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton125.Location = New System.Drawing.Point(99, 287)
        Me.FlagButton125.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton125.Name = "bb125"
        Me.FlagButton125.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton125.TabIndex = 827
        Me.FlagButton125.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton125.UseVisualStyleBackColor = True
        '
        'FlagButton127
        '
        Me.FlagButton127.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton127.Image = CType(resources.GetObject("bb127.Image"), System.Drawing.Image)
        Me.FlagButton127.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton127.Location = New System.Drawing.Point(27, 287)
        Me.FlagButton127.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton127.Name = "bb127"
        Me.FlagButton127.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton127.TabIndex = 829
        Me.FlagButton127.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton127.UseVisualStyleBackColor = True
        '
        'FlagButton126
        '
        Me.FlagButton126.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton126.Image = CType(resources.GetObject("bb126.Image"), System.Drawing.Image)
        Me.FlagButton126.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton126.Location = New System.Drawing.Point(63, 287)
        Me.FlagButton126.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton126.Name = "bb126"
        Me.FlagButton126.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton126.TabIndex = 828
        Me.FlagButton126.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton126.UseVisualStyleBackColor = True
        '
        'FlagButton112
        '
        Me.FlagButton112.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton112.Image = CType(resources.GetObject("bb112.Image"), System.Drawing.Image)
        Me.FlagButton112.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton112.Location = New System.Drawing.Point(567, 287)
        Me.FlagButton112.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton112.Name = "bb112"
        Me.FlagButton112.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton112.TabIndex = 814
        Me.FlagButton112.Text = "112"
        Me.FlagButton112.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton112.UseVisualStyleBackColor = True
        '
        'FlagButton113
        '
        Me.FlagButton113.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton113.Image = CType(resources.GetObject("bb113.Image"), System.Drawing.Image)
        Me.FlagButton113.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton113.Location = New System.Drawing.Point(531, 287)
        Me.FlagButton113.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton113.Name = "bb113"
        Me.FlagButton113.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton113.TabIndex = 815
        Me.FlagButton113.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton113.UseVisualStyleBackColor = True
        '
        'FlagButton114
        '
        Me.FlagButton114.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton114.Image = CType(resources.GetObject("bb114.Image"), System.Drawing.Image)
        Me.FlagButton114.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton114.Location = New System.Drawing.Point(495, 287)
        Me.FlagButton114.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton114.Name = "bb114"
        Me.FlagButton114.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton114.TabIndex = 816
        Me.FlagButton114.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton114.UseVisualStyleBackColor = True
        '
        'FlagButton115
        '
        Me.FlagButton115.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton115.Image = CType(resources.GetObject("bb115.Image"), System.Drawing.Image)
        Me.FlagButton115.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton115.Location = New System.Drawing.Point(459, 287)
        Me.FlagButton115.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton115.Name = "bb115"
        Me.FlagButton115.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton115.TabIndex = 817
        Me.FlagButton115.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton115.UseVisualStyleBackColor = True
        '
        'FlagButton116
        '
        Me.FlagButton116.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton116.Image = CType(resources.GetObject("bb116.Image"), System.Drawing.Image)
        Me.FlagButton116.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton116.Location = New System.Drawing.Point(423, 287)
        Me.FlagButton116.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton116.Name = "bb116"
        Me.FlagButton116.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton116.TabIndex = 818
        Me.FlagButton116.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton116.UseVisualStyleBackColor = True
        '
        'FlagButton117
        '
        Me.FlagButton117.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton117.Image = CType(resources.GetObject("bb117.Image"), System.Drawing.Image)
        Me.FlagButton117.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton117.Location = New System.Drawing.Point(387, 287)
        Me.FlagButton117.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton117.Name = "bb117"
        Me.FlagButton117.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton117.TabIndex = 819
        Me.FlagButton117.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton117.UseVisualStyleBackColor = True
        '
        'FlagButton119
        '
        Me.FlagButton119.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton119.Image = CType(resources.GetObject("bb119.Image"), System.Drawing.Image)
        Me.FlagButton119.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton119.Location = New System.Drawing.Point(315, 287)
        Me.FlagButton119.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton119.Name = "bb119"
        Me.FlagButton119.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton119.TabIndex = 821
        Me.FlagButton119.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton119.UseVisualStyleBackColor = True
        '
        'FlagButton118
        '
        Me.FlagButton118.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton118.Image = CType(resources.GetObject("bb118.Image"), System.Drawing.Image)
        Me.FlagButton118.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton118.Location = New System.Drawing.Point(351, 287)
        Me.FlagButton118.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton118.Name = "bb118"
        Me.FlagButton118.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton118.TabIndex = 820
        Me.FlagButton118.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton118.UseVisualStyleBackColor = True
        '
        'FlagButton104
        '
        Me.FlagButton104.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton104.Image = CType(resources.GetObject("bb104.Image"), System.Drawing.Image)
        Me.FlagButton104.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton104.Location = New System.Drawing.Point(279, 250)
        Me.FlagButton104.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton104.Name = "bb104"
        Me.FlagButton104.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton104.TabIndex = 806
        Me.FlagButton104.Text = "104"
        Me.FlagButton104.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton104.UseVisualStyleBackColor = True
        '
        'FlagButton105
        '
        Me.FlagButton105.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton105.Image = CType(resources.GetObject("bb105.Image"), System.Drawing.Image)
        Me.FlagButton105.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton105.Location = New System.Drawing.Point(243, 250)
        Me.FlagButton105.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton105.Name = "bb105"
        Me.FlagButton105.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton105.TabIndex = 807
        Me.FlagButton105.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton105.UseVisualStyleBackColor = True
        '
        'FlagButton106
        '
        Me.FlagButton106.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton106.Image = CType(resources.GetObject("bb106.Image"), System.Drawing.Image)
        Me.FlagButton106.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton106.Location = New System.Drawing.Point(207, 250)
        Me.FlagButton106.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton106.Name = "bb106"
        Me.FlagButton106.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton106.TabIndex = 808
        Me.FlagButton106.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton106.UseVisualStyleBackColor = True
        '
        'FlagButton107
        '
        Me.FlagButton107.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton107.Image = CType(resources.GetObject("bb107.Image"), System.Drawing.Image)
        Me.FlagButton107.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton107.Location = New System.Drawing.Point(171, 250)
        Me.FlagButton107.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton107.Name = "bb107"
        Me.FlagButton107.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton107.TabIndex = 809
        Me.FlagButton107.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton107.UseVisualStyleBackColor = True
        '
        'FlagButton108
        '
        Me.FlagButton108.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton108.Image = CType(resources.GetObject("bb108.Image"), System.Drawing.Image)
        Me.FlagButton108.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton108.Location = New System.Drawing.Point(135, 250)
        Me.FlagButton108.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton108.Name = "bb108"
        Me.FlagButton108.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton108.TabIndex = 810
        Me.FlagButton108.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton108.UseVisualStyleBackColor = True
        '
        'FlagButton109
        '
        Me.FlagButton109.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton109.Image = CType(resources.GetObject("bb109.Image"), System.Drawing.Image)
        Me.FlagButton109.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton109.Location = New System.Drawing.Point(99, 250)
        Me.FlagButton109.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton109.Name = "bb109"
        Me.FlagButton109.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton109.TabIndex = 811
        Me.FlagButton109.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton109.UseVisualStyleBackColor = True
        '
        'FlagButton111
        '
        Me.FlagButton111.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton111.Image = CType(resources.GetObject("bb111.Image"), System.Drawing.Image)
        Me.FlagButton111.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton111.Location = New System.Drawing.Point(27, 250)
        Me.FlagButton111.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton111.Name = "bb111"
        Me.FlagButton111.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton111.TabIndex = 813
        Me.FlagButton111.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton111.UseVisualStyleBackColor = True
        '
        'FlagButton110
        '
        Me.FlagButton110.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton110.Image = CType(resources.GetObject("bb110.Image"), System.Drawing.Image)
        Me.FlagButton110.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton110.Location = New System.Drawing.Point(63, 250)
        Me.FlagButton110.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton110.Name = "bb110"
        Me.FlagButton110.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton110.TabIndex = 812
        Me.FlagButton110.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton110.UseVisualStyleBackColor = True
        '
        'FlagButton96
        '
        Me.FlagButton96.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton96.Image = CType(resources.GetObject("bb96.Image"), System.Drawing.Image)
        Me.FlagButton96.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton96.Location = New System.Drawing.Point(567, 250)
        Me.FlagButton96.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton96.Name = "bb96"
        Me.FlagButton96.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton96.TabIndex = 798
        Me.FlagButton96.Text = "96"
        Me.FlagButton96.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton96.UseVisualStyleBackColor = True
        '
        'FlagButton97
        '
        Me.FlagButton97.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton97.Image = CType(resources.GetObject("bb97.Image"), System.Drawing.Image)
        Me.FlagButton97.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton97.Location = New System.Drawing.Point(531, 250)
        Me.FlagButton97.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton97.Name = "bb97"
        Me.FlagButton97.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton97.TabIndex = 799
        Me.FlagButton97.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton97.UseVisualStyleBackColor = True
        '
        'FlagButton98
        '
        Me.FlagButton98.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton98.Image = CType(resources.GetObject("bb98.Image"), System.Drawing.Image)
        Me.FlagButton98.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton98.Location = New System.Drawing.Point(495, 250)
        Me.FlagButton98.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton98.Name = "bb98"
        Me.FlagButton98.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton98.TabIndex = 800
        Me.FlagButton98.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton98.UseVisualStyleBackColor = True
        '
        'FlagButton99
        '
        Me.FlagButton99.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton99.Image = CType(resources.GetObject("bb99.Image"), System.Drawing.Image)
        Me.FlagButton99.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton99.Location = New System.Drawing.Point(459, 250)
        Me.FlagButton99.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton99.Name = "bb99"
        Me.FlagButton99.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton99.TabIndex = 801
        Me.FlagButton99.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton99.UseVisualStyleBackColor = True
        '
        'FlagButton100
        '
        Me.FlagButton100.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton100.Image = CType(resources.GetObject("bb100.Image"), System.Drawing.Image)
        Me.FlagButton100.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton100.Location = New System.Drawing.Point(423, 250)
        Me.FlagButton100.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton100.Name = "bb100"
        Me.FlagButton100.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton100.TabIndex = 802
        Me.FlagButton100.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton100.UseVisualStyleBackColor = True
        '
        'FlagButton101
        '
        Me.FlagButton101.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton101.Image = CType(resources.GetObject("bb101.Image"), System.Drawing.Image)
        Me.FlagButton101.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton101.Location = New System.Drawing.Point(387, 250)
        Me.FlagButton101.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton101.Name = "bb101"
        Me.FlagButton101.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton101.TabIndex = 803
        Me.FlagButton101.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton101.UseVisualStyleBackColor = True
        '
        'FlagButton103
        '
        Me.FlagButton103.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton103.Image = CType(resources.GetObject("bb103.Image"), System.Drawing.Image)
        Me.FlagButton103.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton103.Location = New System.Drawing.Point(315, 250)
        Me.FlagButton103.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton103.Name = "bb103"
        Me.FlagButton103.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton103.TabIndex = 805
        Me.FlagButton103.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton103.UseVisualStyleBackColor = True
        '
        'FlagButton102
        '
        Me.FlagButton102.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton102.Image = CType(resources.GetObject("bb102.Image"), System.Drawing.Image)
        Me.FlagButton102.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton102.Location = New System.Drawing.Point(351, 250)
        Me.FlagButton102.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton102.Name = "bb102"
        Me.FlagButton102.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton102.TabIndex = 804
        Me.FlagButton102.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton102.UseVisualStyleBackColor = True
        '
        'FlagButton88
        '
        Me.FlagButton88.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton88.Image = CType(resources.GetObject("bb88.Image"), System.Drawing.Image)
        Me.FlagButton88.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton88.Location = New System.Drawing.Point(279, 213)
        Me.FlagButton88.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton88.Name = "bb88"
        Me.FlagButton88.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton88.TabIndex = 790
        Me.FlagButton88.Text = "88"
        Me.FlagButton88.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton88.UseVisualStyleBackColor = True
        '
        'FlagButton89
        '
        Me.FlagButton89.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton89.Image = CType(resources.GetObject("bb89.Image"), System.Drawing.Image)
        Me.FlagButton89.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton89.Location = New System.Drawing.Point(243, 213)
        Me.FlagButton89.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton89.Name = "bb89"
        Me.FlagButton89.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton89.TabIndex = 791
        Me.FlagButton89.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton89.UseVisualStyleBackColor = True
        '
        'FlagButton90
        '
        Me.FlagButton90.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton90.Image = CType(resources.GetObject("bb90.Image"), System.Drawing.Image)
        Me.FlagButton90.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton90.Location = New System.Drawing.Point(207, 213)
        Me.FlagButton90.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton90.Name = "bb90"
        Me.FlagButton90.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton90.TabIndex = 792
        Me.FlagButton90.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton90.UseVisualStyleBackColor = True
        '
        'FlagButton91
        '
        Me.FlagButton91.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton91.Image = CType(resources.GetObject("bb91.Image"), System.Drawing.Image)
        Me.FlagButton91.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton91.Location = New System.Drawing.Point(171, 213)
        Me.FlagButton91.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton91.Name = "bb91"
        Me.FlagButton91.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton91.TabIndex = 793
        Me.FlagButton91.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton91.UseVisualStyleBackColor = True
        '
        'FlagButton92
        '
        Me.FlagButton92.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton92.Image = CType(resources.GetObject("bb92.Image"), System.Drawing.Image)
        Me.FlagButton92.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton92.Location = New System.Drawing.Point(135, 213)
        Me.FlagButton92.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton92.Name = "bb92"
        Me.FlagButton92.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton92.TabIndex = 794
        Me.FlagButton92.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton92.UseVisualStyleBackColor = True
        '
        'FlagButton93
        '
        Me.FlagButton93.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton93.Image = CType(resources.GetObject("bb93.Image"), System.Drawing.Image)
        Me.FlagButton93.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton93.Location = New System.Drawing.Point(99, 213)
        Me.FlagButton93.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton93.Name = "bb93"
        Me.FlagButton93.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton93.TabIndex = 795
        Me.FlagButton93.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton93.UseVisualStyleBackColor = True
        '
        'FlagButton95
        '
        Me.FlagButton95.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton95.Image = CType(resources.GetObject("bb95.Image"), System.Drawing.Image)
        Me.FlagButton95.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton95.Location = New System.Drawing.Point(27, 213)
        Me.FlagButton95.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton95.Name = "bb95"
        Me.FlagButton95.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton95.TabIndex = 797
        Me.FlagButton95.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton95.UseVisualStyleBackColor = True
        '
        'FlagButton94
        '
        Me.FlagButton94.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton94.Image = CType(resources.GetObject("bb94.Image"), System.Drawing.Image)
        Me.FlagButton94.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton94.Location = New System.Drawing.Point(63, 213)
        Me.FlagButton94.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton94.Name = "bb94"
        Me.FlagButton94.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton94.TabIndex = 796
        Me.FlagButton94.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton94.UseVisualStyleBackColor = True
        '
        'FlagButton80
        '
        Me.FlagButton80.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton80.Image = CType(resources.GetObject("bb80.Image"), System.Drawing.Image)
        Me.FlagButton80.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton80.Location = New System.Drawing.Point(567, 213)
        Me.FlagButton80.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton80.Name = "bb80"
        Me.FlagButton80.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton80.TabIndex = 782
        Me.FlagButton80.Text = "80"
        Me.FlagButton80.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton80.UseVisualStyleBackColor = True
        '
        'FlagButton81
        '
        Me.FlagButton81.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton81.Image = CType(resources.GetObject("bb81.Image"), System.Drawing.Image)
        Me.FlagButton81.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton81.Location = New System.Drawing.Point(531, 213)
        Me.FlagButton81.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton81.Name = "bb81"
        Me.FlagButton81.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton81.TabIndex = 783
        Me.FlagButton81.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton81.UseVisualStyleBackColor = True
        '
        'FlagButton82
        '
        Me.FlagButton82.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton82.Image = CType(resources.GetObject("bb82.Image"), System.Drawing.Image)
        Me.FlagButton82.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton82.Location = New System.Drawing.Point(495, 213)
        Me.FlagButton82.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton82.Name = "bb82"
        Me.FlagButton82.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton82.TabIndex = 784
        Me.FlagButton82.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton82.UseVisualStyleBackColor = True
        '
        'FlagButton83
        '
        Me.FlagButton83.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton83.Image = CType(resources.GetObject("bb83.Image"), System.Drawing.Image)
        Me.FlagButton83.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton83.Location = New System.Drawing.Point(459, 213)
        Me.FlagButton83.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton83.Name = "bb83"
        Me.FlagButton83.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton83.TabIndex = 785
        Me.FlagButton83.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton83.UseVisualStyleBackColor = True
        '
        'FlagButton84
        '
        Me.FlagButton84.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton84.Image = CType(resources.GetObject("bb84.Image"), System.Drawing.Image)
        Me.FlagButton84.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton84.Location = New System.Drawing.Point(423, 213)
        Me.FlagButton84.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton84.Name = "bb84"
        Me.FlagButton84.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton84.TabIndex = 786
        Me.FlagButton84.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton84.UseVisualStyleBackColor = True
        '
        'FlagButton85
        '
        Me.FlagButton85.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton85.Image = CType(resources.GetObject("bb85.Image"), System.Drawing.Image)
        Me.FlagButton85.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton85.Location = New System.Drawing.Point(387, 213)
        Me.FlagButton85.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton85.Name = "bb85"
        Me.FlagButton85.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton85.TabIndex = 787
        Me.FlagButton85.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton85.UseVisualStyleBackColor = True
        '
        'FlagButton87
        '
        Me.FlagButton87.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton87.Image = CType(resources.GetObject("bb87.Image"), System.Drawing.Image)
        Me.FlagButton87.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton87.Location = New System.Drawing.Point(315, 213)
        Me.FlagButton87.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton87.Name = "bb87"
        Me.FlagButton87.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton87.TabIndex = 789
        Me.FlagButton87.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton87.UseVisualStyleBackColor = True
        '
        'FlagButton86
        '
        Me.FlagButton86.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton86.Image = CType(resources.GetObject("bb86.Image"), System.Drawing.Image)
        Me.FlagButton86.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton86.Location = New System.Drawing.Point(351, 213)
        Me.FlagButton86.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton86.Name = "bb86"
        Me.FlagButton86.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton86.TabIndex = 788
        Me.FlagButton86.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton86.UseVisualStyleBackColor = True
        '
        'FlagButton64
        '
        Me.FlagButton64.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton64.Image = CType(resources.GetObject("bb64.Image"), System.Drawing.Image)
        Me.FlagButton64.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton64.Location = New System.Drawing.Point(567, 176)
        Me.FlagButton64.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton64.Name = "bb64"
        Me.FlagButton64.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton64.TabIndex = 766
        Me.FlagButton64.Text = "64"
        Me.FlagButton64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton64.UseVisualStyleBackColor = True
        '
        'FlagButton65
        '
        Me.FlagButton65.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton65.Image = CType(resources.GetObject("bb65.Image"), System.Drawing.Image)
        Me.FlagButton65.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton65.Location = New System.Drawing.Point(531, 176)
        Me.FlagButton65.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton65.Name = "bb65"
        Me.FlagButton65.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton65.TabIndex = 767
        Me.FlagButton65.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton65.UseVisualStyleBackColor = True
        '
        'FlagButton66
        '
        Me.FlagButton66.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton66.Image = CType(resources.GetObject("bb66.Image"), System.Drawing.Image)
        Me.FlagButton66.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton66.Location = New System.Drawing.Point(495, 176)
        Me.FlagButton66.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton66.Name = "bb66"
        Me.FlagButton66.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton66.TabIndex = 768
        Me.FlagButton66.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton66.UseVisualStyleBackColor = True
        '
        'FlagButton67
        '
        Me.FlagButton67.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton67.Image = CType(resources.GetObject("bb67.Image"), System.Drawing.Image)
        Me.FlagButton67.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton67.Location = New System.Drawing.Point(459, 176)
        Me.FlagButton67.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton67.Name = "bb67"
        Me.FlagButton67.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton67.TabIndex = 769
        Me.FlagButton67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton67.UseVisualStyleBackColor = True
        '
        'FlagButton68
        '
        Me.FlagButton68.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton68.Image = CType(resources.GetObject("bb68.Image"), System.Drawing.Image)
        Me.FlagButton68.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton68.Location = New System.Drawing.Point(423, 176)
        Me.FlagButton68.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton68.Name = "bb68"
        Me.FlagButton68.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton68.TabIndex = 770
        Me.FlagButton68.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton68.UseVisualStyleBackColor = True
        '
        'FlagButton69
        '
        Me.FlagButton69.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton69.Image = CType(resources.GetObject("bb69.Image"), System.Drawing.Image)
        Me.FlagButton69.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton69.Location = New System.Drawing.Point(387, 176)
        Me.FlagButton69.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton69.Name = "bb69"
        Me.FlagButton69.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton69.TabIndex = 771
        Me.FlagButton69.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton69.UseVisualStyleBackColor = True
        '
        'FlagButton71
        '
        Me.FlagButton71.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton71.Image = CType(resources.GetObject("bb71.Image"), System.Drawing.Image)
        Me.FlagButton71.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton71.Location = New System.Drawing.Point(315, 176)
        Me.FlagButton71.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton71.Name = "bb71"
        Me.FlagButton71.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton71.TabIndex = 773
        Me.FlagButton71.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton71.UseVisualStyleBackColor = True
        '
        'FlagButton70
        '
        Me.FlagButton70.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton70.Image = CType(resources.GetObject("bb70.Image"), System.Drawing.Image)
        Me.FlagButton70.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton70.Location = New System.Drawing.Point(351, 176)
        Me.FlagButton70.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton70.Name = "bb70"
        Me.FlagButton70.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton70.TabIndex = 772
        Me.FlagButton70.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton70.UseVisualStyleBackColor = True
        '
        'FlagButton72
        '
        Me.FlagButton72.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton72.Image = CType(resources.GetObject("bb72.Image"), System.Drawing.Image)
        Me.FlagButton72.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton72.Location = New System.Drawing.Point(279, 176)
        Me.FlagButton72.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton72.Name = "bb72"
        Me.FlagButton72.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton72.TabIndex = 774
        Me.FlagButton72.Text = "72"
        Me.FlagButton72.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton72.UseVisualStyleBackColor = True
        '
        'FlagButton73
        '
        Me.FlagButton73.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton73.Image = CType(resources.GetObject("bb73.Image"), System.Drawing.Image)
        Me.FlagButton73.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton73.Location = New System.Drawing.Point(243, 176)
        Me.FlagButton73.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton73.Name = "bb73"
        Me.FlagButton73.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton73.TabIndex = 775
        Me.FlagButton73.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton73.UseVisualStyleBackColor = True
        '
        'FlagButton74
        '
        Me.FlagButton74.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton74.Image = CType(resources.GetObject("bb74.Image"), System.Drawing.Image)
        Me.FlagButton74.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton74.Location = New System.Drawing.Point(207, 176)
        Me.FlagButton74.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton74.Name = "bb74"
        Me.FlagButton74.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton74.TabIndex = 776
        Me.FlagButton74.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton74.UseVisualStyleBackColor = True
        '
        'FlagButton75
        '
        Me.FlagButton75.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton75.Image = CType(resources.GetObject("bb75.Image"), System.Drawing.Image)
        Me.FlagButton75.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton75.Location = New System.Drawing.Point(171, 176)
        Me.FlagButton75.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton75.Name = "bb75"
        Me.FlagButton75.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton75.TabIndex = 777
        Me.FlagButton75.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton75.UseVisualStyleBackColor = True
        '
        'FlagButton76
        '
        Me.FlagButton76.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton76.Image = CType(resources.GetObject("bb76.Image"), System.Drawing.Image)
        Me.FlagButton76.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton76.Location = New System.Drawing.Point(135, 176)
        Me.FlagButton76.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton76.Name = "bb76"
        Me.FlagButton76.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton76.TabIndex = 778
        Me.FlagButton76.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton76.UseVisualStyleBackColor = True
        '
        'FlagButton77
        '
        Me.FlagButton77.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton77.Image = CType(resources.GetObject("bb77.Image"), System.Drawing.Image)
        Me.FlagButton77.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton77.Location = New System.Drawing.Point(99, 176)
        Me.FlagButton77.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton77.Name = "bb77"
        Me.FlagButton77.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton77.TabIndex = 779
        Me.FlagButton77.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton77.UseVisualStyleBackColor = True
        '
        'FlagButton79
        '
        Me.FlagButton79.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton79.Image = CType(resources.GetObject("bb79.Image"), System.Drawing.Image)
        Me.FlagButton79.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton79.Location = New System.Drawing.Point(27, 176)
        Me.FlagButton79.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton79.Name = "bb79"
        Me.FlagButton79.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton79.TabIndex = 781
        Me.FlagButton79.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton79.UseVisualStyleBackColor = True
        '
        'FlagButton78
        '
        Me.FlagButton78.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton78.Image = CType(resources.GetObject("bb78.Image"), System.Drawing.Image)
        Me.FlagButton78.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton78.Location = New System.Drawing.Point(63, 176)
        Me.FlagButton78.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton78.Name = "bb78"
        Me.FlagButton78.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton78.TabIndex = 780
        Me.FlagButton78.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton78.UseVisualStyleBackColor = True
        '
        'FlagButton56
        '
        Me.FlagButton56.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton56.Image = CType(resources.GetObject("bb56.Image"), System.Drawing.Image)
        Me.FlagButton56.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton56.Location = New System.Drawing.Point(279, 139)
        Me.FlagButton56.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton56.Name = "bb56"
        Me.FlagButton56.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton56.TabIndex = 758
        Me.FlagButton56.Text = "56"
        Me.FlagButton56.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton56.UseVisualStyleBackColor = True
        '
        'FlagButton57
        '
        Me.FlagButton57.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton57.Image = CType(resources.GetObject("bb57.Image"), System.Drawing.Image)
        Me.FlagButton57.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton57.Location = New System.Drawing.Point(243, 139)
        Me.FlagButton57.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton57.Name = "bb57"
        Me.FlagButton57.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton57.TabIndex = 759
        Me.FlagButton57.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton57.UseVisualStyleBackColor = True
        '
        'FlagButton58
        '
        Me.FlagButton58.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton58.Image = CType(resources.GetObject("bb58.Image"), System.Drawing.Image)
        Me.FlagButton58.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton58.Location = New System.Drawing.Point(207, 139)
        Me.FlagButton58.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton58.Name = "bb58"
        Me.FlagButton58.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton58.TabIndex = 760
        Me.FlagButton58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton58.UseVisualStyleBackColor = True
        '
        'FlagButton59
        '
        Me.FlagButton59.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton59.Image = CType(resources.GetObject("bb59.Image"), System.Drawing.Image)
        Me.FlagButton59.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton59.Location = New System.Drawing.Point(171, 139)
        Me.FlagButton59.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton59.Name = "bb59"
        Me.FlagButton59.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton59.TabIndex = 761
        Me.FlagButton59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton59.UseVisualStyleBackColor = True
        '
        'FlagButton60
        '
        Me.FlagButton60.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton60.Image = CType(resources.GetObject("bb60.Image"), System.Drawing.Image)
        Me.FlagButton60.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton60.Location = New System.Drawing.Point(135, 139)
        Me.FlagButton60.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton60.Name = "bb60"
        Me.FlagButton60.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton60.TabIndex = 762
        Me.FlagButton60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton60.UseVisualStyleBackColor = True
        '
        'FlagButton61
        '
        Me.FlagButton61.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton61.Image = CType(resources.GetObject("bb61.Image"), System.Drawing.Image)
        Me.FlagButton61.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton61.Location = New System.Drawing.Point(99, 139)
        Me.FlagButton61.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton61.Name = "bb61"
        Me.FlagButton61.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton61.TabIndex = 763
        Me.FlagButton61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton61.UseVisualStyleBackColor = True
        '
        'FlagButton63
        '
        Me.FlagButton63.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton63.Image = CType(resources.GetObject("bb63.Image"), System.Drawing.Image)
        Me.FlagButton63.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton63.Location = New System.Drawing.Point(27, 139)
        Me.FlagButton63.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton63.Name = "bb63"
        Me.FlagButton63.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton63.TabIndex = 765
        Me.FlagButton63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton63.UseVisualStyleBackColor = True
        '
        'FlagButton62
        '
        Me.FlagButton62.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton62.Image = CType(resources.GetObject("bb62.Image"), System.Drawing.Image)
        Me.FlagButton62.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton62.Location = New System.Drawing.Point(63, 139)
        Me.FlagButton62.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton62.Name = "bb62"
        Me.FlagButton62.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton62.TabIndex = 764
        Me.FlagButton62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton62.UseVisualStyleBackColor = True
        '
        'FlagButton48
        '
        Me.FlagButton48.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton48.Image = CType(resources.GetObject("bb48.Image"), System.Drawing.Image)
        Me.FlagButton48.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton48.Location = New System.Drawing.Point(567, 139)
        Me.FlagButton48.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton48.Name = "bb48"
        Me.FlagButton48.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton48.TabIndex = 750
        Me.FlagButton48.Text = "48"
        Me.FlagButton48.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton48.UseVisualStyleBackColor = True
        '
        'FlagButton49
        '
        Me.FlagButton49.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton49.Image = CType(resources.GetObject("bb49.Image"), System.Drawing.Image)
        Me.FlagButton49.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton49.Location = New System.Drawing.Point(531, 139)
        Me.FlagButton49.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton49.Name = "bb49"
        Me.FlagButton49.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton49.TabIndex = 751
        Me.FlagButton49.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton49.UseVisualStyleBackColor = True
        '
        'FlagButton50
        '
        Me.FlagButton50.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton50.Image = CType(resources.GetObject("bb50.Image"), System.Drawing.Image)
        Me.FlagButton50.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton50.Location = New System.Drawing.Point(495, 139)
        Me.FlagButton50.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton50.Name = "bb50"
        Me.FlagButton50.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton50.TabIndex = 752
        Me.FlagButton50.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton50.UseVisualStyleBackColor = True
        '
        'FlagButton51
        '
        Me.FlagButton51.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton51.Image = CType(resources.GetObject("bb51.Image"), System.Drawing.Image)
        Me.FlagButton51.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton51.Location = New System.Drawing.Point(459, 139)
        Me.FlagButton51.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton51.Name = "bb51"
        Me.FlagButton51.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton51.TabIndex = 753
        Me.FlagButton51.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton51.UseVisualStyleBackColor = True
        '
        'FlagButton52
        '
        Me.FlagButton52.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton52.Image = CType(resources.GetObject("bb52.Image"), System.Drawing.Image)
        Me.FlagButton52.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton52.Location = New System.Drawing.Point(423, 139)
        Me.FlagButton52.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton52.Name = "bb52"
        Me.FlagButton52.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton52.TabIndex = 754
        Me.FlagButton52.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton52.UseVisualStyleBackColor = True
        '
        'FlagButton53
        '
        Me.FlagButton53.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton53.Image = CType(resources.GetObject("bb53.Image"), System.Drawing.Image)
        Me.FlagButton53.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton53.Location = New System.Drawing.Point(387, 139)
        Me.FlagButton53.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton53.Name = "bb53"
        Me.FlagButton53.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton53.TabIndex = 755
        Me.FlagButton53.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton53.UseVisualStyleBackColor = True
        '
        'FlagButton55
        '
        Me.FlagButton55.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton55.Image = CType(resources.GetObject("bb55.Image"), System.Drawing.Image)
        Me.FlagButton55.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton55.Location = New System.Drawing.Point(315, 139)
        Me.FlagButton55.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton55.Name = "bb55"
        Me.FlagButton55.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton55.TabIndex = 757
        Me.FlagButton55.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton55.UseVisualStyleBackColor = True
        '
        'FlagButton54
        '
        Me.FlagButton54.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton54.Image = CType(resources.GetObject("bb54.Image"), System.Drawing.Image)
        Me.FlagButton54.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton54.Location = New System.Drawing.Point(351, 139)
        Me.FlagButton54.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton54.Name = "bb54"
        Me.FlagButton54.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton54.TabIndex = 756
        Me.FlagButton54.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton54.UseVisualStyleBackColor = True
        '
        'FlagButton40
        '
        Me.FlagButton40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton40.Image = CType(resources.GetObject("bb40.Image"), System.Drawing.Image)
        Me.FlagButton40.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton40.Location = New System.Drawing.Point(279, 102)
        Me.FlagButton40.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton40.Name = "bb40"
        Me.FlagButton40.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton40.TabIndex = 742
        Me.FlagButton40.Text = "40"
        Me.FlagButton40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton40.UseVisualStyleBackColor = True
        '
        'FlagButton41
        '
        Me.FlagButton41.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton41.Image = CType(resources.GetObject("bb41.Image"), System.Drawing.Image)
        Me.FlagButton41.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton41.Location = New System.Drawing.Point(243, 102)
        Me.FlagButton41.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton41.Name = "bb41"
        Me.FlagButton41.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton41.TabIndex = 743
        Me.FlagButton41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton41.UseVisualStyleBackColor = True
        '
        'FlagButton42
        '
        Me.FlagButton42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton42.Image = CType(resources.GetObject("bb42.Image"), System.Drawing.Image)
        Me.FlagButton42.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton42.Location = New System.Drawing.Point(207, 102)
        Me.FlagButton42.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton42.Name = "bb42"
        Me.FlagButton42.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton42.TabIndex = 744
        Me.FlagButton42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton42.UseVisualStyleBackColor = True
        '
        'FlagButton43
        '
        Me.FlagButton43.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton43.Image = CType(resources.GetObject("bb43.Image"), System.Drawing.Image)
        Me.FlagButton43.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton43.Location = New System.Drawing.Point(171, 102)
        Me.FlagButton43.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton43.Name = "bb43"
        Me.FlagButton43.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton43.TabIndex = 745
        Me.FlagButton43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton43.UseVisualStyleBackColor = True
        '
        'FlagButton44
        '
        Me.FlagButton44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton44.Image = CType(resources.GetObject("bb44.Image"), System.Drawing.Image)
        Me.FlagButton44.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton44.Location = New System.Drawing.Point(135, 102)
        Me.FlagButton44.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton44.Name = "bb44"
        Me.FlagButton44.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton44.TabIndex = 746
        Me.FlagButton44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton44.UseVisualStyleBackColor = True
        '
        'FlagButton45
        '
        Me.FlagButton45.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton45.Image = CType(resources.GetObject("bb45.Image"), System.Drawing.Image)
        Me.FlagButton45.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton45.Location = New System.Drawing.Point(99, 102)
        Me.FlagButton45.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton45.Name = "bb45"
        Me.FlagButton45.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton45.TabIndex = 747
        Me.FlagButton45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton45.UseVisualStyleBackColor = True
        '
        'FlagButton47
        '
        Me.FlagButton47.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton47.Image = CType(resources.GetObject("bb47.Image"), System.Drawing.Image)
        Me.FlagButton47.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton47.Location = New System.Drawing.Point(27, 102)
        Me.FlagButton47.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton47.Name = "bb47"
        Me.FlagButton47.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton47.TabIndex = 749
        Me.FlagButton47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton47.UseVisualStyleBackColor = True
        '
        'FlagButton46
        '
        Me.FlagButton46.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton46.Image = CType(resources.GetObject("bb46.Image"), System.Drawing.Image)
        Me.FlagButton46.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton46.Location = New System.Drawing.Point(63, 102)
        Me.FlagButton46.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton46.Name = "bb46"
        Me.FlagButton46.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton46.TabIndex = 748
        Me.FlagButton46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton46.UseVisualStyleBackColor = True
        '
        'FlagButton32
        '
        Me.FlagButton32.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton32.Image = CType(resources.GetObject("bb32.Image"), System.Drawing.Image)
        Me.FlagButton32.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton32.Location = New System.Drawing.Point(567, 102)
        Me.FlagButton32.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton32.Name = "bb32"
        Me.FlagButton32.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton32.TabIndex = 734
        Me.FlagButton32.Text = "32"
        Me.FlagButton32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton32.UseVisualStyleBackColor = True
        '
        'FlagButton33
        '
        Me.FlagButton33.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton33.Image = CType(resources.GetObject("bb33.Image"), System.Drawing.Image)
        Me.FlagButton33.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton33.Location = New System.Drawing.Point(531, 102)
        Me.FlagButton33.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton33.Name = "bb33"
        Me.FlagButton33.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton33.TabIndex = 735
        Me.FlagButton33.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton33.UseVisualStyleBackColor = True
        '
        'FlagButton34
        '
        Me.FlagButton34.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton34.Image = CType(resources.GetObject("bb34.Image"), System.Drawing.Image)
        Me.FlagButton34.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton34.Location = New System.Drawing.Point(495, 102)
        Me.FlagButton34.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton34.Name = "bb34"
        Me.FlagButton34.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton34.TabIndex = 736
        Me.FlagButton34.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton34.UseVisualStyleBackColor = True
        '
        'FlagButton35
        '
        Me.FlagButton35.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton35.Image = CType(resources.GetObject("bb35.Image"), System.Drawing.Image)
        Me.FlagButton35.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton35.Location = New System.Drawing.Point(459, 102)
        Me.FlagButton35.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton35.Name = "bb35"
        Me.FlagButton35.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton35.TabIndex = 737
        Me.FlagButton35.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton35.UseVisualStyleBackColor = True
        '
        'FlagButton36
        '
        Me.FlagButton36.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton36.Image = CType(resources.GetObject("bb36.Image"), System.Drawing.Image)
        Me.FlagButton36.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton36.Location = New System.Drawing.Point(423, 102)
        Me.FlagButton36.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton36.Name = "bb36"
        Me.FlagButton36.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton36.TabIndex = 738
        Me.FlagButton36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton36.UseVisualStyleBackColor = True
        '
        'FlagButton37
        '
        Me.FlagButton37.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton37.Image = CType(resources.GetObject("bb37.Image"), System.Drawing.Image)
        Me.FlagButton37.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton37.Location = New System.Drawing.Point(387, 102)
        Me.FlagButton37.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton37.Name = "bb37"
        Me.FlagButton37.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton37.TabIndex = 739
        Me.FlagButton37.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton37.UseVisualStyleBackColor = True
        '
        'FlagButton39
        '
        Me.FlagButton39.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton39.Image = CType(resources.GetObject("bb39.Image"), System.Drawing.Image)
        Me.FlagButton39.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton39.Location = New System.Drawing.Point(315, 102)
        Me.FlagButton39.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton39.Name = "bb39"
        Me.FlagButton39.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton39.TabIndex = 741
        Me.FlagButton39.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton39.UseVisualStyleBackColor = True
        '
        'FlagButton38
        '
        Me.FlagButton38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton38.Image = CType(resources.GetObject("bb38.Image"), System.Drawing.Image)
        Me.FlagButton38.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton38.Location = New System.Drawing.Point(351, 102)
        Me.FlagButton38.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton38.Name = "bb38"
        Me.FlagButton38.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton38.TabIndex = 740
        Me.FlagButton38.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton38.UseVisualStyleBackColor = True
        '
        'FlagButton24
        '
        Me.FlagButton24.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton24.Image = CType(resources.GetObject("bb24.Image"), System.Drawing.Image)
        Me.FlagButton24.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton24.Location = New System.Drawing.Point(279, 65)
        Me.FlagButton24.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton24.Name = "bb24"
        Me.FlagButton24.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton24.TabIndex = 726
        Me.FlagButton24.Text = "24"
        Me.FlagButton24.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton24.UseVisualStyleBackColor = True
        '
        'FlagButton25
        '
        Me.FlagButton25.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton25.Image = CType(resources.GetObject("bb25.Image"), System.Drawing.Image)
        Me.FlagButton25.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton25.Location = New System.Drawing.Point(243, 65)
        Me.FlagButton25.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton25.Name = "bb25"
        Me.FlagButton25.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton25.TabIndex = 727
        Me.FlagButton25.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton25.UseVisualStyleBackColor = True
        '
        'FlagButton26
        '
        Me.FlagButton26.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton26.Image = CType(resources.GetObject("bb26.Image"), System.Drawing.Image)
        Me.FlagButton26.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton26.Location = New System.Drawing.Point(207, 65)
        Me.FlagButton26.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton26.Name = "bb26"
        Me.FlagButton26.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton26.TabIndex = 728
        Me.FlagButton26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton26.UseVisualStyleBackColor = True
        '
        'FlagButton27
        '
        Me.FlagButton27.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton27.Image = CType(resources.GetObject("bb27.Image"), System.Drawing.Image)
        Me.FlagButton27.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton27.Location = New System.Drawing.Point(171, 65)
        Me.FlagButton27.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton27.Name = "bb27"
        Me.FlagButton27.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton27.TabIndex = 729
        Me.FlagButton27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton27.UseVisualStyleBackColor = True
        '
        'FlagButton28
        '
        Me.FlagButton28.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton28.Image = CType(resources.GetObject("bb28.Image"), System.Drawing.Image)
        Me.FlagButton28.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton28.Location = New System.Drawing.Point(135, 65)
        Me.FlagButton28.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton28.Name = "bb28"
        Me.FlagButton28.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton28.TabIndex = 730
        Me.FlagButton28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton28.UseVisualStyleBackColor = True
        '
        'FlagButton29
        '
        Me.FlagButton29.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton29.Image = CType(resources.GetObject("bb29.Image"), System.Drawing.Image)
        Me.FlagButton29.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton29.Location = New System.Drawing.Point(99, 65)
        Me.FlagButton29.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton29.Name = "bb29"
        Me.FlagButton29.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton29.TabIndex = 731
        Me.FlagButton29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton29.UseVisualStyleBackColor = True
        '
        'FlagButton31
        '
        Me.FlagButton31.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton31.Image = CType(resources.GetObject("bb31.Image"), System.Drawing.Image)
        Me.FlagButton31.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton31.Location = New System.Drawing.Point(27, 65)
        Me.FlagButton31.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton31.Name = "bb31"
        Me.FlagButton31.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton31.TabIndex = 733
        Me.FlagButton31.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton31.UseVisualStyleBackColor = True
        '
        'FlagButton30
        '
        Me.FlagButton30.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton30.Image = CType(resources.GetObject("bb30.Image"), System.Drawing.Image)
        Me.FlagButton30.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton30.Location = New System.Drawing.Point(63, 65)
        Me.FlagButton30.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton30.Name = "bb30"
        Me.FlagButton30.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton30.TabIndex = 732
        Me.FlagButton30.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton30.UseVisualStyleBackColor = True
        '
        'FlagButton16
        '
        Me.FlagButton16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton16.Image = CType(resources.GetObject("bb16.Image"), System.Drawing.Image)
        Me.FlagButton16.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton16.Location = New System.Drawing.Point(567, 65)
        Me.FlagButton16.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton16.Name = "bb16"
        Me.FlagButton16.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton16.TabIndex = 718
        Me.FlagButton16.Text = "16"
        Me.FlagButton16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton16.UseVisualStyleBackColor = True
        '
        'FlagButton17
        '
        Me.FlagButton17.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FlagButton17.Image = CType(resources.GetObject("bb17.Image"), System.Drawing.Image)
        Me.FlagButton17.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.FlagButton17.Location = New System.Drawing.Point(531, 65)
        Me.FlagButton17.Margin = New System.Windows.Forms.Padding(2)
        Me.FlagButton17.Name = "bb17"
        Me.FlagButton17.Size = New System.Drawing.Size(36, 36)
        Me.FlagButton17.TabIndex = 719
        Me.FlagButton17.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FlagButton17.UseVisualStyleBackColor = True
        '
        'bb18
        '
        Me.bb18.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb18.Image = CType(resources.GetObject("bb18.Image"), System.Drawing.Image)
        Me.bb18.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb18.Location = New System.Drawing.Point(495, 65)
        Me.bb18.Margin = New System.Windows.Forms.Padding(2)
        Me.bb18.Name = "bb18"
        Me.bb18.Size = New System.Drawing.Size(36, 36)
        Me.bb18.TabIndex = 720
        Me.bb18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb18.UseVisualStyleBackColor = True
        '
        'bb19
        '
        Me.bb19.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb19.Image = CType(resources.GetObject("bb19.Image"), System.Drawing.Image)
        Me.bb19.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb19.Location = New System.Drawing.Point(459, 65)
        Me.bb19.Margin = New System.Windows.Forms.Padding(2)
        Me.bb19.Name = "bb19"
        Me.bb19.Size = New System.Drawing.Size(36, 36)
        Me.bb19.TabIndex = 721
        Me.bb19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb19.UseVisualStyleBackColor = True
        '
        'bb20
        '
        Me.bb20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb20.Image = CType(resources.GetObject("bb20.Image"), System.Drawing.Image)
        Me.bb20.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb20.Location = New System.Drawing.Point(423, 65)
        Me.bb20.Margin = New System.Windows.Forms.Padding(2)
        Me.bb20.Name = "bb20"
        Me.bb20.Size = New System.Drawing.Size(36, 36)
        Me.bb20.TabIndex = 722
        Me.bb20.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb20.UseVisualStyleBackColor = True
        '
        'bb21
        '
        Me.bb21.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb21.Image = CType(resources.GetObject("bb21.Image"), System.Drawing.Image)
        Me.bb21.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb21.Location = New System.Drawing.Point(387, 65)
        Me.bb21.Margin = New System.Windows.Forms.Padding(2)
        Me.bb21.Name = "bb21"
        Me.bb21.Size = New System.Drawing.Size(36, 36)
        Me.bb21.TabIndex = 723
        Me.bb21.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb21.UseVisualStyleBackColor = True
        '
        'bb23
        '
        Me.bb23.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb23.Image = CType(resources.GetObject("bb23.Image"), System.Drawing.Image)
        Me.bb23.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb23.Location = New System.Drawing.Point(315, 65)
        Me.bb23.Margin = New System.Windows.Forms.Padding(2)
        Me.bb23.Name = "bb23"
        Me.bb23.Size = New System.Drawing.Size(36, 36)
        Me.bb23.TabIndex = 725
        Me.bb23.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb23.UseVisualStyleBackColor = True
        '
        'bb22
        '
        Me.bb22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb22.Image = CType(resources.GetObject("bb22.Image"), System.Drawing.Image)
        Me.bb22.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb22.Location = New System.Drawing.Point(351, 65)
        Me.bb22.Margin = New System.Windows.Forms.Padding(2)
        Me.bb22.Name = "bb22"
        Me.bb22.Size = New System.Drawing.Size(36, 36)
        Me.bb22.TabIndex = 724
        Me.bb22.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb22.UseVisualStyleBackColor = True
        '
        'bb8
        '
        Me.bb8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb8.Image = CType(resources.GetObject("bb8.Image"), System.Drawing.Image)
        Me.bb8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb8.Location = New System.Drawing.Point(279, 28)
        Me.bb8.Margin = New System.Windows.Forms.Padding(2)
        Me.bb8.Name = "bb8"
        Me.bb8.Size = New System.Drawing.Size(36, 36)
        Me.bb8.TabIndex = 710
        Me.bb8.Text = "8"
        Me.bb8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb8.UseVisualStyleBackColor = True
        '
        'bb9
        '
        Me.bb9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb9.Image = CType(resources.GetObject("bb9.Image"), System.Drawing.Image)
        Me.bb9.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb9.Location = New System.Drawing.Point(243, 28)
        Me.bb9.Margin = New System.Windows.Forms.Padding(2)
        Me.bb9.Name = "bb9"
        Me.bb9.Size = New System.Drawing.Size(36, 36)
        Me.bb9.TabIndex = 711
        Me.bb9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb9.UseVisualStyleBackColor = True
        '
        'bb10
        '
        Me.bb10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb10.Image = CType(resources.GetObject("bb10.Image"), System.Drawing.Image)
        Me.bb10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb10.Location = New System.Drawing.Point(207, 28)
        Me.bb10.Margin = New System.Windows.Forms.Padding(2)
        Me.bb10.Name = "bb10"
        Me.bb10.Size = New System.Drawing.Size(36, 36)
        Me.bb10.TabIndex = 712
        Me.bb10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb10.UseVisualStyleBackColor = True
        '
        'bb11
        '
        Me.bb11.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb11.Image = CType(resources.GetObject("bb11.Image"), System.Drawing.Image)
        Me.bb11.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb11.Location = New System.Drawing.Point(171, 28)
        Me.bb11.Margin = New System.Windows.Forms.Padding(2)
        Me.bb11.Name = "bb11"
        Me.bb11.Size = New System.Drawing.Size(36, 36)
        Me.bb11.TabIndex = 713
        Me.bb11.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb11.UseVisualStyleBackColor = True
        '
        'bb12
        '
        Me.bb12.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb12.Image = CType(resources.GetObject("bb12.Image"), System.Drawing.Image)
        Me.bb12.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb12.Location = New System.Drawing.Point(135, 28)
        Me.bb12.Margin = New System.Windows.Forms.Padding(2)
        Me.bb12.Name = "bb12"
        Me.bb12.Size = New System.Drawing.Size(36, 36)
        Me.bb12.TabIndex = 714
        Me.bb12.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb12.UseVisualStyleBackColor = True
        '
        'bb13
        '
        Me.bb13.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb13.Image = CType(resources.GetObject("bb13.Image"), System.Drawing.Image)
        Me.bb13.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb13.Location = New System.Drawing.Point(99, 28)
        Me.bb13.Margin = New System.Windows.Forms.Padding(2)
        Me.bb13.Name = "bb13"
        Me.bb13.Size = New System.Drawing.Size(36, 36)
        Me.bb13.TabIndex = 715
        Me.bb13.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb13.UseVisualStyleBackColor = True
        '
        'bb15
        '
        Me.bb15.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb15.Image = CType(resources.GetObject("bb15.Image"), System.Drawing.Image)
        Me.bb15.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb15.Location = New System.Drawing.Point(27, 28)
        Me.bb15.Margin = New System.Windows.Forms.Padding(2)
        Me.bb15.Name = "bb15"
        Me.bb15.Size = New System.Drawing.Size(36, 36)
        Me.bb15.TabIndex = 717
        Me.bb15.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb15.UseVisualStyleBackColor = True
        '
        'bb14
        '
        Me.bb14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb14.Image = CType(resources.GetObject("bb14.Image"), System.Drawing.Image)
        Me.bb14.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb14.Location = New System.Drawing.Point(63, 28)
        Me.bb14.Margin = New System.Windows.Forms.Padding(2)
        Me.bb14.Name = "bb14"
        Me.bb14.Size = New System.Drawing.Size(36, 36)
        Me.bb14.TabIndex = 716
        Me.bb14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb14.UseVisualStyleBackColor = True
        '
        'bb0
        '
        Me.bb0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb0.Image = CType(resources.GetObject("bb0.Image"), System.Drawing.Image)
        Me.bb0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb0.Location = New System.Drawing.Point(567, 28)
        Me.bb0.Margin = New System.Windows.Forms.Padding(2)
        Me.bb0.Name = "bb0"
        Me.bb0.Size = New System.Drawing.Size(36, 36)
        Me.bb0.TabIndex = 702
        Me.bb0.Text = "0"
        Me.bb0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb0.UseVisualStyleBackColor = True
        '
        'bb1
        '
        Me.bb1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb1.Image = CType(resources.GetObject("bb1.Image"), System.Drawing.Image)
        Me.bb1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb1.Location = New System.Drawing.Point(531, 28)
        Me.bb1.Margin = New System.Windows.Forms.Padding(2)
        Me.bb1.Name = "bb1"
        Me.bb1.Size = New System.Drawing.Size(36, 36)
        Me.bb1.TabIndex = 703
        Me.bb1.Text = "1"
        Me.bb1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb1.UseVisualStyleBackColor = True
        '
        'bb2
        '
        Me.bb2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb2.Image = CType(resources.GetObject("bb2.Image"), System.Drawing.Image)
        Me.bb2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb2.Location = New System.Drawing.Point(495, 28)
        Me.bb2.Margin = New System.Windows.Forms.Padding(2)
        Me.bb2.Name = "bb2"
        Me.bb2.Size = New System.Drawing.Size(36, 36)
        Me.bb2.TabIndex = 704
        Me.bb2.Text = "2"
        Me.bb2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb2.UseVisualStyleBackColor = True
        '
        'bb3
        '
        Me.bb3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb3.Image = CType(resources.GetObject("bb3.Image"), System.Drawing.Image)
        Me.bb3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb3.Location = New System.Drawing.Point(459, 28)
        Me.bb3.Margin = New System.Windows.Forms.Padding(2)
        Me.bb3.Name = "bb3"
        Me.bb3.Size = New System.Drawing.Size(36, 36)
        Me.bb3.TabIndex = 705
        Me.bb3.Text = "3"
        Me.bb3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb3.UseVisualStyleBackColor = True
        '
        'bb4
        '
        Me.bb4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb4.Image = CType(resources.GetObject("bb4.Image"), System.Drawing.Image)
        Me.bb4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb4.Location = New System.Drawing.Point(423, 28)
        Me.bb4.Margin = New System.Windows.Forms.Padding(2)
        Me.bb4.Name = "bb4"
        Me.bb4.Size = New System.Drawing.Size(36, 36)
        Me.bb4.TabIndex = 706
        Me.bb4.Text = "4"
        Me.bb4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb4.UseVisualStyleBackColor = True
        '
        'bb5
        '
        Me.bb5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb5.Image = CType(resources.GetObject("bb5.Image"), System.Drawing.Image)
        Me.bb5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb5.Location = New System.Drawing.Point(387, 28)
        Me.bb5.Margin = New System.Windows.Forms.Padding(2)
        Me.bb5.Name = "bb5"
        Me.bb5.Size = New System.Drawing.Size(36, 36)
        Me.bb5.TabIndex = 707
        Me.bb5.Text = "5"
        Me.bb5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb5.UseVisualStyleBackColor = True
        '
        'bb7
        '
        Me.bb7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb7.Image = CType(resources.GetObject("bb7.Image"), System.Drawing.Image)
        Me.bb7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb7.Location = New System.Drawing.Point(315, 28)
        Me.bb7.Margin = New System.Windows.Forms.Padding(2)
        Me.bb7.Name = "bb7"
        Me.bb7.Size = New System.Drawing.Size(36, 36)
        Me.bb7.TabIndex = 709
        Me.bb7.Text = "7"
        Me.bb7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb7.UseVisualStyleBackColor = True
        '
        'bb6
        '
        Me.bb6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bb6.Image = CType(resources.GetObject("bb6.Image"), System.Drawing.Image)
        Me.bb6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.bb6.Location = New System.Drawing.Point(351, 28)
        Me.bb6.Margin = New System.Windows.Forms.Padding(2)
        Me.bb6.Name = "bb6"
        Me.bb6.Size = New System.Drawing.Size(36, 36)
        Me.bb6.TabIndex = 708
        Me.bb6.Text = "6"
        Me.bb6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.bb6.UseVisualStyleBackColor = True
        '
        'frm1060NFlag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 359)
        Me.Controls.Add(Me.FlagButton120)
        Me.Controls.Add(Me.FlagButton121)
        Me.Controls.Add(Me.FlagButton122)
        Me.Controls.Add(Me.FlagButton123)
        Me.Controls.Add(Me.FlagButton124)
        Me.Controls.Add(Me.FlagButton125)
        Me.Controls.Add(Me.FlagButton127)
        Me.Controls.Add(Me.FlagButton126)
        Me.Controls.Add(Me.FlagButton112)
        Me.Controls.Add(Me.FlagButton113)
        Me.Controls.Add(Me.FlagButton114)
        Me.Controls.Add(Me.FlagButton115)
        Me.Controls.Add(Me.FlagButton116)
        Me.Controls.Add(Me.FlagButton117)
        Me.Controls.Add(Me.FlagButton119)
        Me.Controls.Add(Me.FlagButton118)
        Me.Controls.Add(Me.FlagButton104)
        Me.Controls.Add(Me.FlagButton105)
        Me.Controls.Add(Me.FlagButton106)
        Me.Controls.Add(Me.FlagButton107)
        Me.Controls.Add(Me.FlagButton108)
        Me.Controls.Add(Me.FlagButton109)
        Me.Controls.Add(Me.FlagButton111)
        Me.Controls.Add(Me.FlagButton110)
        Me.Controls.Add(Me.FlagButton96)
        Me.Controls.Add(Me.FlagButton97)
        Me.Controls.Add(Me.FlagButton98)
        Me.Controls.Add(Me.FlagButton99)
        Me.Controls.Add(Me.FlagButton100)
        Me.Controls.Add(Me.FlagButton101)
        Me.Controls.Add(Me.FlagButton103)
        Me.Controls.Add(Me.FlagButton102)
        Me.Controls.Add(Me.FlagButton88)
        Me.Controls.Add(Me.FlagButton89)
        Me.Controls.Add(Me.FlagButton90)
        Me.Controls.Add(Me.FlagButton91)
        Me.Controls.Add(Me.FlagButton92)
        Me.Controls.Add(Me.FlagButton93)
        Me.Controls.Add(Me.FlagButton95)
        Me.Controls.Add(Me.FlagButton94)
        Me.Controls.Add(Me.FlagButton80)
        Me.Controls.Add(Me.FlagButton81)
        Me.Controls.Add(Me.FlagButton82)
        Me.Controls.Add(Me.FlagButton83)
        Me.Controls.Add(Me.FlagButton84)
        Me.Controls.Add(Me.FlagButton85)
        Me.Controls.Add(Me.FlagButton87)
        Me.Controls.Add(Me.FlagButton86)
        Me.Controls.Add(Me.FlagButton64)
        Me.Controls.Add(Me.FlagButton65)
        Me.Controls.Add(Me.FlagButton66)
        Me.Controls.Add(Me.FlagButton67)
        Me.Controls.Add(Me.FlagButton68)
        Me.Controls.Add(Me.FlagButton69)
        Me.Controls.Add(Me.FlagButton71)
        Me.Controls.Add(Me.FlagButton70)
        Me.Controls.Add(Me.FlagButton72)
        Me.Controls.Add(Me.FlagButton73)
        Me.Controls.Add(Me.FlagButton74)
        Me.Controls.Add(Me.FlagButton75)
        Me.Controls.Add(Me.FlagButton76)
        Me.Controls.Add(Me.FlagButton77)
        Me.Controls.Add(Me.FlagButton79)
        Me.Controls.Add(Me.FlagButton78)
        Me.Controls.Add(Me.FlagButton56)
        Me.Controls.Add(Me.FlagButton57)
        Me.Controls.Add(Me.FlagButton58)
        Me.Controls.Add(Me.FlagButton59)
        Me.Controls.Add(Me.FlagButton60)
        Me.Controls.Add(Me.FlagButton61)
        Me.Controls.Add(Me.FlagButton63)
        Me.Controls.Add(Me.FlagButton62)
        Me.Controls.Add(Me.FlagButton48)
        Me.Controls.Add(Me.FlagButton49)
        Me.Controls.Add(Me.FlagButton50)
        Me.Controls.Add(Me.FlagButton51)
        Me.Controls.Add(Me.FlagButton52)
        Me.Controls.Add(Me.FlagButton53)
        Me.Controls.Add(Me.FlagButton55)
        Me.Controls.Add(Me.FlagButton54)
        Me.Controls.Add(Me.FlagButton40)
        Me.Controls.Add(Me.FlagButton41)
        Me.Controls.Add(Me.FlagButton42)
        Me.Controls.Add(Me.FlagButton43)
        Me.Controls.Add(Me.FlagButton44)
        Me.Controls.Add(Me.FlagButton45)
        Me.Controls.Add(Me.FlagButton47)
        Me.Controls.Add(Me.FlagButton46)
        Me.Controls.Add(Me.FlagButton32)
        Me.Controls.Add(Me.FlagButton33)
        Me.Controls.Add(Me.FlagButton34)
        Me.Controls.Add(Me.FlagButton35)
        Me.Controls.Add(Me.FlagButton36)
        Me.Controls.Add(Me.FlagButton37)
        Me.Controls.Add(Me.FlagButton39)
        Me.Controls.Add(Me.FlagButton38)
        Me.Controls.Add(Me.FlagButton24)
        Me.Controls.Add(Me.FlagButton25)
        Me.Controls.Add(Me.FlagButton26)
        Me.Controls.Add(Me.FlagButton27)
        Me.Controls.Add(Me.FlagButton28)
        Me.Controls.Add(Me.FlagButton29)
        Me.Controls.Add(Me.FlagButton31)
        Me.Controls.Add(Me.FlagButton30)
        Me.Controls.Add(Me.FlagButton16)
        Me.Controls.Add(Me.FlagButton17)
        Me.Controls.Add(Me.bb18)
        Me.Controls.Add(Me.bb19)
        Me.Controls.Add(Me.bb20)
        Me.Controls.Add(Me.bb21)
        Me.Controls.Add(Me.bb23)
        Me.Controls.Add(Me.bb22)
        Me.Controls.Add(Me.bb8)
        Me.Controls.Add(Me.bb9)
        Me.Controls.Add(Me.bb10)
        Me.Controls.Add(Me.bb11)
        Me.Controls.Add(Me.bb12)
        Me.Controls.Add(Me.bb13)
        Me.Controls.Add(Me.bb15)
        Me.Controls.Add(Me.bb14)
        Me.Controls.Add(Me.bb0)
        Me.Controls.Add(Me.bb1)
        Me.Controls.Add(Me.bb2)
        Me.Controls.Add(Me.bb3)
        Me.Controls.Add(Me.bb4)
        Me.Controls.Add(Me.bb5)
        Me.Controls.Add(Me.bb7)
        Me.Controls.Add(Me.bb6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm1060NFlag"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SM Flag"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
