Partial Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.cmdAQ1PA.Location = New System.Drawing.Point(257, 7)
        Me.cmdAQ1PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1PA.Name = "cmdAQ1PA"
        Me.cmdAQ1PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1PA.TabIndex = 103
        Me.cmdAQ1PA.Text = ".."
        Me.cmdAQ1PA.UseVisualStyleBackColor = True
        '
        'cmdAQ0PA
        '
        Me.cmdAQ0PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0PA.Location = New System.Drawing.Point(116, 7)
        Me.cmdAQ0PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0PA.Name = "cmdAQ0PA"
        Me.cmdAQ0PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0PA.TabIndex = 101
        Me.cmdAQ0PA.Text = ".."
        Me.cmdAQ0PA.UseVisualStyleBackColor = True
        '
        'txtAQ7PA
        '
        Me.txtAQ7PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PA.Location = New System.Drawing.Point(484, 29)
        Me.txtAQ7PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PA.MaxLength = 4
        Me.txtAQ7PA.Name = "txtAQ7PA"
        Me.txtAQ7PA.ReadOnly = True
        Me.txtAQ7PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ7PA.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.txtAQ7PA, "0 ~ 4000")
        '
        'txtAQ6PA
        '
        Me.txtAQ6PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PA.Location = New System.Drawing.Point(343, 29)
        Me.txtAQ6PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PA.MaxLength = 4
        Me.txtAQ6PA.Name = "txtAQ6PA"
        Me.txtAQ6PA.ReadOnly = True
        Me.txtAQ6PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ6PA.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.txtAQ6PA, "0 ~ 4000")
        '
        'txtAQ5PA
        '
        Me.txtAQ5PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PA.Location = New System.Drawing.Point(202, 29)
        Me.txtAQ5PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PA.MaxLength = 4
        Me.txtAQ5PA.Name = "txtAQ5PA"
        Me.txtAQ5PA.ReadOnly = True
        Me.txtAQ5PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5PA.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtAQ5PA, "0 ~ 4000")
        '
        'txtAQ4PA
        '
        Me.txtAQ4PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PA.Location = New System.Drawing.Point(61, 29)
        Me.txtAQ4PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PA.MaxLength = 4
        Me.txtAQ4PA.Name = "txtAQ4PA"
        Me.txtAQ4PA.ReadOnly = True
        Me.txtAQ4PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4PA.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.txtAQ4PA, "0 ~ 4000")
        '
        'txtAQ3PA
        '
        Me.txtAQ3PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PA.Location = New System.Drawing.Point(484, 7)
        Me.txtAQ3PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PA.MaxLength = 4
        Me.txtAQ3PA.Name = "txtAQ3PA"
        Me.txtAQ3PA.ReadOnly = True
        Me.txtAQ3PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3PA.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtAQ3PA, "0 ~ 4000")
        '
        'txtAQ2PA
        '
        Me.txtAQ2PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PA.Location = New System.Drawing.Point(343, 7)
        Me.txtAQ2PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PA.MaxLength = 4
        Me.txtAQ2PA.Name = "txtAQ2PA"
        Me.txtAQ2PA.ReadOnly = True
        Me.txtAQ2PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2PA.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2PA, "0 ~ 4000")
        '
        'txtAQ1PA
        '
        Me.txtAQ1PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PA.Location = New System.Drawing.Point(202, 7)
        Me.txtAQ1PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PA.MaxLength = 4
        Me.txtAQ1PA.Name = "txtAQ1PA"
        Me.txtAQ1PA.ReadOnly = True
        Me.txtAQ1PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1PA.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1PA, "0 ~ 4000")
        '
        'txtAQ0PA
        '
        Me.txtAQ0PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PA.Location = New System.Drawing.Point(61, 7)
        Me.txtAQ0PA.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PA.MaxLength = 4
        Me.txtAQ0PA.Name = "txtAQ0PA"
        Me.txtAQ0PA.ReadOnly = True
        Me.txtAQ0PA.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0PA.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0PA, "0 ~ 4000")
        '
        'PaLabel6
        '
        Me.PaLabel6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel6.Location = New System.Drawing.Point(313, 32)
        Me.PaLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel6.Name = "lblAQ6PA"
        Me.PaLabel6.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel6.TabIndex = 253
        Me.PaLabel6.Text = "AQ6"
        Me.PaLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel7
        '
        Me.PaLabel7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel7.Location = New System.Drawing.Point(454, 32)
        Me.PaLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel7.Name = "lblAQ7PA"
        Me.PaLabel7.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel7.TabIndex = 252
        Me.PaLabel7.Text = "AQ7"
        Me.PaLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel4
        '
        Me.PaLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel4.Location = New System.Drawing.Point(31, 32)
        Me.PaLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel4.Name = "lblAQ4PA"
        Me.PaLabel4.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel4.TabIndex = 251
        Me.PaLabel4.Text = "AQ4"
        Me.PaLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel5
        '
        Me.PaLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel5.Location = New System.Drawing.Point(172, 32)
        Me.PaLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel5.Name = "lblAQ5PA"
        Me.PaLabel5.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel5.TabIndex = 250
        Me.PaLabel5.Text = "AQ5"
        Me.PaLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel2
        '
        Me.PaLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel2.Location = New System.Drawing.Point(313, 10)
        Me.PaLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel2.Name = "lblAQ2PA"
        Me.PaLabel2.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel2.TabIndex = 249
        Me.PaLabel2.Text = "AQ2"
        Me.PaLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel3
        '
        Me.PaLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel3.Location = New System.Drawing.Point(454, 10)
        Me.PaLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel3.Name = "lblAQ3PA"
        Me.PaLabel3.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel3.TabIndex = 248
        Me.PaLabel3.Text = "AQ3"
        Me.PaLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel0
        '
        Me.PaLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel0.Location = New System.Drawing.Point(31, 10)
        Me.PaLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel0.Name = "lblAQ0PA"
        Me.PaLabel0.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel0.TabIndex = 247
        Me.PaLabel0.Text = "AQ0"
        Me.PaLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PaLabel1
        '
        Me.PaLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PaLabel1.Location = New System.Drawing.Point(172, 10)
        Me.PaLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PaLabel1.Name = "lblAQ1PA"
        Me.PaLabel1.Size = New System.Drawing.Size(29, 14)
        Me.PaLabel1.TabIndex = 246
        Me.PaLabel1.Text = "AQ1"
        Me.PaLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPF
        '
        Me.TabPF.BackColor = System.Drawing.SystemColors.Control
        Me.TabPF.Controls.Add(Me.AqPfButton7)
        Me.TabPF.Controls.Add(Me.AqPfButton6)
        Me.TabPF.Controls.Add(Me.AqPfButton5)
        Me.TabPF.Controls.Add(Me.AqPfButton4)
        Me.TabPF.Controls.Add(Me.AqPfButton3)
        Me.TabPF.Controls.Add(Me.AqPfButton2)
        Me.TabPF.Controls.Add(Me.AqPfButton1)
        Me.TabPF.Controls.Add(Me.AqPfButton0)
        Me.TabPF.Controls.Add(Me.PfTextBox7)
        Me.TabPF.Controls.Add(Me.PfTextBox6)
        Me.TabPF.Controls.Add(Me.PfTextBox5)
        Me.TabPF.Controls.Add(Me.PfTextBox4)
        Me.TabPF.Controls.Add(Me.PfTextBox3)
        Me.TabPF.Controls.Add(Me.PfTextBox2)
        Me.TabPF.Controls.Add(Me.PfTextBox1)
        Me.TabPF.Controls.Add(Me.PfTextBox0)
        Me.TabPF.Controls.Add(Me.PfLabel6)
        Me.TabPF.Controls.Add(Me.PfLabel7)
        Me.TabPF.Controls.Add(Me.PfLabel4)
        Me.TabPF.Controls.Add(Me.PfLabel5)
        Me.TabPF.Controls.Add(Me.PfLabel2)
        Me.TabPF.Controls.Add(Me.PfLabel3)
        Me.TabPF.Controls.Add(Me.PfLabel0)
        Me.TabPF.Controls.Add(Me.PfLabel1)
        Me.TabPF.Location = New System.Drawing.Point(4, 22)
        Me.TabPF.Name = "TabPF"
        Me.TabPF.Size = New System.Drawing.Size(698, 58)
        Me.TabPF.TabIndex = 5
        Me.TabPF.Text = "PWM Frequency"
        '
        'AqPfButton7
        '
        Me.AqPfButton7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton7.Location = New System.Drawing.Point(539, 29)
        Me.AqPfButton7.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton7.Name = "cmdAQ7PF"
        Me.AqPfButton7.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton7.TabIndex = 115
        Me.AqPfButton7.Text = ".."
        Me.AqPfButton7.UseVisualStyleBackColor = True
        '
        'AqPfButton6
        '
        Me.AqPfButton6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton6.Location = New System.Drawing.Point(398, 29)
        Me.AqPfButton6.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton6.Name = "cmdAQ6PF"
        Me.AqPfButton6.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton6.TabIndex = 113
        Me.AqPfButton6.Text = ".."
        Me.AqPfButton6.UseVisualStyleBackColor = True
        '
        'AqPfButton5
        '
        Me.AqPfButton5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton5.Location = New System.Drawing.Point(257, 29)
        Me.AqPfButton5.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton5.Name = "cmdAQ5PF"
        Me.AqPfButton5.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton5.TabIndex = 111
        Me.AqPfButton5.Text = ".."
        Me.AqPfButton5.UseVisualStyleBackColor = True
        '
        'AqPfButton4
        '
        Me.AqPfButton4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton4.Location = New System.Drawing.Point(116, 29)
        Me.AqPfButton4.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton4.Name = "cmdAQ4PF"
        Me.AqPfButton4.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton4.TabIndex = 109
        Me.AqPfButton4.Text = ".."
        Me.AqPfButton4.UseVisualStyleBackColor = True
        '
        'AqPfButton3
        '
        Me.AqPfButton3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton3.Location = New System.Drawing.Point(539, 7)
        Me.AqPfButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton3.Name = "cmdAQ3PF"
        Me.AqPfButton3.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton3.TabIndex = 107
        Me.AqPfButton3.Text = ".."
        Me.AqPfButton3.UseVisualStyleBackColor = True
        '
        'AqPfButton2
        '
        Me.AqPfButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton2.Location = New System.Drawing.Point(398, 7)
        Me.AqPfButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton2.Name = "cmdAQ2PF"
        Me.AqPfButton2.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton2.TabIndex = 105
        Me.AqPfButton2.Text = ".."
        Me.AqPfButton2.UseVisualStyleBackColor = True
        '
        'AqPfButton1
        '
        Me.AqPfButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton1.Location = New System.Drawing.Point(257, 7)
        Me.AqPfButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton1.Name = "cmdAQ1PF"
        Me.AqPfButton1.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton1.TabIndex = 103
        Me.AqPfButton1.Text = ".."
        Me.AqPfButton1.UseVisualStyleBackColor = True
        '
        'AqPfButton0
        '
        Me.AqPfButton0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AqPfButton0.Location = New System.Drawing.Point(116, 7)
        Me.AqPfButton0.Margin = New System.Windows.Forms.Padding(2)
        Me.AqPfButton0.Name = "cmdAQ0PF"
        Me.AqPfButton0.Size = New System.Drawing.Size(21, 21)
        Me.AqPfButton0.TabIndex = 101
        Me.AqPfButton0.Text = ".."
        Me.AqPfButton0.UseVisualStyleBackColor = True
        '
        'PfTextBox7
        '
        Me.PfTextBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox7.Location = New System.Drawing.Point(484, 29)
        Me.PfTextBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox7.MaxLength = 5
        Me.PfTextBox7.Name = "txtAQ7PF"
        Me.PfTextBox7.ReadOnly = True
        Me.PfTextBox7.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox7.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.PfTextBox7, "10 ~ 10000")
        '
        'PfTextBox6
        '
        Me.PfTextBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox6.Location = New System.Drawing.Point(343, 29)
        Me.PfTextBox6.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox6.MaxLength = 5
        Me.PfTextBox6.Name = "txtAQ6PF"
        Me.PfTextBox6.ReadOnly = True
        Me.PfTextBox6.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox6.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.PfTextBox6, "10 ~ 10000")
        '
        'PfTextBox5
        '
        Me.PfTextBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox5.Location = New System.Drawing.Point(202, 29)
        Me.PfTextBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox5.MaxLength = 5
        Me.PfTextBox5.Name = "txtAQ5PF"
        Me.PfTextBox5.ReadOnly = True
        Me.PfTextBox5.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox5.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.PfTextBox5, "10 ~ 10000")
        '
        'PfTextBox4
        '
        Me.PfTextBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox4.Location = New System.Drawing.Point(61, 29)
        Me.PfTextBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox4.MaxLength = 5
        Me.PfTextBox4.Name = "txtAQ4PF"
        Me.PfTextBox4.ReadOnly = True
        Me.PfTextBox4.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox4.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.PfTextBox4, "10 ~ 10000")
        '
        'PfTextBox3
        '
        Me.PfTextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox3.Location = New System.Drawing.Point(484, 7)
        Me.PfTextBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox3.MaxLength = 5
        Me.PfTextBox3.Name = "txtAQ3PF"
        Me.PfTextBox3.ReadOnly = True
        Me.PfTextBox3.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox3.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.PfTextBox3, "10 ~ 10000")
        '
        'PfTextBox2
        '
        Me.PfTextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox2.Location = New System.Drawing.Point(343, 7)
        Me.PfTextBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox2.MaxLength = 5
        Me.PfTextBox2.Name = "txtAQ2PF"
        Me.PfTextBox2.ReadOnly = True
        Me.PfTextBox2.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox2.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.PfTextBox2, "10 ~ 10000")
        '
        'PfTextBox1
        '
        Me.PfTextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox1.Location = New System.Drawing.Point(202, 7)
        Me.PfTextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox1.MaxLength = 5
        Me.PfTextBox1.Name = "txtAQ1PF"
        Me.PfTextBox1.ReadOnly = True
        Me.PfTextBox1.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox1.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.PfTextBox1, "10 ~ 10000")
        '
        'PfTextBox0
        '
        Me.PfTextBox0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PfTextBox0.Location = New System.Drawing.Point(61, 7)
        Me.PfTextBox0.Margin = New System.Windows.Forms.Padding(2)
        Me.PfTextBox0.MaxLength = 5
        Me.PfTextBox0.Name = "txtAQ0PF"
        Me.PfTextBox0.ReadOnly = True
        Me.PfTextBox0.Size = New System.Drawing.Size(54, 21)
        Me.PfTextBox0.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.PfTextBox0, "10 ~ 10000")
        '
        'PfLabel6
        '
        Me.PfLabel6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel6.Location = New System.Drawing.Point(313, 32)
        Me.PfLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel6.Name = "lblAQ6PF"
        Me.PfLabel6.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel6.TabIndex = 253
        Me.PfLabel6.Text = "AQ6"
        Me.PfLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel7
        '
        Me.PfLabel7.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel7.Location = New System.Drawing.Point(454, 32)
        Me.PfLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel7.Name = "lblAQ7PF"
        Me.PfLabel7.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel7.TabIndex = 252
        Me.PfLabel7.Text = "AQ7"
        Me.PfLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel4
        '
        Me.PfLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel4.Location = New System.Drawing.Point(31, 32)
        Me.PfLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel4.Name = "lblAQ4PF"
        Me.PfLabel4.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel4.TabIndex = 251
        Me.PfLabel4.Text = "AQ4"
        Me.PfLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel5
        '
        Me.PfLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel5.Location = New System.Drawing.Point(172, 32)
        Me.PfLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel5.Name = "lblAQ5PF"
        Me.PfLabel5.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel5.TabIndex = 250
        Me.PfLabel5.Text = "AQ5"
        Me.PfLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel2
        '
        Me.PfLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel2.Location = New System.Drawing.Point(313, 10)
        Me.PfLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel2.Name = "lblAQ2PF"
        Me.PfLabel2.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel2.TabIndex = 249
        Me.PfLabel2.Text = "AQ2"
        Me.PfLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel3
        '
        Me.PfLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel3.Location = New System.Drawing.Point(454, 10)
        Me.PfLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel3.Name = "lblAQ3PF"
        Me.PfLabel3.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel3.TabIndex = 248
        Me.PfLabel3.Text = "AQ3"
        Me.PfLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel0
        '
        Me.PfLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel0.Location = New System.Drawing.Point(31, 10)
        Me.PfLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel0.Name = "lblAQ0PF"
        Me.PfLabel0.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel0.TabIndex = 247
        Me.PfLabel0.Text = "AQ0"
        Me.PfLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PfLabel1
        '
        Me.PfLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PfLabel1.Location = New System.Drawing.Point(172, 10)
        Me.PfLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PfLabel1.Name = "lblAQ1PF"
        Me.PfLabel1.Size = New System.Drawing.Size(29, 14)
        Me.PfLabel1.TabIndex = 246
        Me.PfLabel1.Text = "AQ1"
        Me.PfLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPR
        '
        Me.TabPR.BackColor = System.Drawing.SystemColors.Control
        Me.TabPR.Controls.Add(Me.cmdAQ7PR)
        Me.TabPR.Controls.Add(Me.cmdAQ6PR)
        Me.TabPR.Controls.Add(Me.cmdAQ5PR)
        Me.TabPR.Controls.Add(Me.cmdAQ4PR)
        Me.TabPR.Controls.Add(Me.cmdAQ3PR)
        Me.TabPR.Controls.Add(Me.cmdAQ2PR)
        Me.TabPR.Controls.Add(Me.cmdAQ1PR)
        Me.TabPR.Controls.Add(Me.cmdAQ0PR)
        Me.TabPR.Controls.Add(Me.Label35)
        Me.TabPR.Controls.Add(Me.Label36)
        Me.TabPR.Controls.Add(Me.Label37)
        Me.TabPR.Controls.Add(Me.Label38)
        Me.TabPR.Controls.Add(Me.Label39)
        Me.TabPR.Controls.Add(Me.Label40)
        Me.TabPR.Controls.Add(Me.Label41)
        Me.TabPR.Controls.Add(Me.Label42)
        Me.TabPR.Controls.Add(Me.txtAQ7PR)
        Me.TabPR.Controls.Add(Me.txtAQ6PR)
        Me.TabPR.Controls.Add(Me.txtAQ5PR)
        Me.TabPR.Controls.Add(Me.txtAQ4PR)
        Me.TabPR.Controls.Add(Me.txtAQ3PR)
        Me.TabPR.Controls.Add(Me.txtAQ2PR)
        Me.TabPR.Controls.Add(Me.txtAQ1PR)
        Me.TabPR.Controls.Add(Me.txtAQ0PR)
        Me.TabPR.Controls.Add(Me.lblAQ6PR)
        Me.TabPR.Controls.Add(Me.lblAQ7PR)
        Me.TabPR.Controls.Add(Me.lblAQ4PR)
        Me.TabPR.Controls.Add(Me.lblAQ5PR)
        Me.TabPR.Controls.Add(Me.lblAQ2PR)
        Me.TabPR.Controls.Add(Me.lblAQ3PR)
        Me.TabPR.Controls.Add(Me.lblAQ0PR)
        Me.TabPR.Controls.Add(Me.lblAQ1PR)
        Me.TabPR.Location = New System.Drawing.Point(4, 22)
        Me.TabPR.Name = "TabPR"
        Me.TabPR.Size = New System.Drawing.Size(698, 58)
        Me.TabPR.TabIndex = 2
        Me.TabPR.Text = "PWM Duty Ratio"
        '
        'cmdAQ7PR
        '
        Me.cmdAQ7PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ7PR.Location = New System.Drawing.Point(541, 29)
        Me.cmdAQ7PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ7PR.Name = "cmdAQ7PR"
        Me.cmdAQ7PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ7PR.TabIndex = 115
        Me.cmdAQ7PR.Text = ".."
        Me.cmdAQ7PR.UseVisualStyleBackColor = True
        '
        'cmdAQ6PR
        '
        Me.cmdAQ6PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ6PR.Location = New System.Drawing.Point(400, 29)
        Me.cmdAQ6PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ6PR.Name = "cmdAQ6PR"
        Me.cmdAQ6PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ6PR.TabIndex = 113
        Me.cmdAQ6PR.Text = ".."
        Me.cmdAQ6PR.UseVisualStyleBackColor = True
        '
        'cmdAQ5PR
        '
        Me.cmdAQ5PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ5PR.Location = New System.Drawing.Point(259, 29)
        Me.cmdAQ5PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ5PR.Name = "cmdAQ5PR"
        Me.cmdAQ5PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ5PR.TabIndex = 111
        Me.cmdAQ5PR.Text = ".."
        Me.cmdAQ5PR.UseVisualStyleBackColor = True
        '
        'cmdAQ4PR
        '
        Me.cmdAQ4PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ4PR.Location = New System.Drawing.Point(118, 29)
        Me.cmdAQ4PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ4PR.Name = "cmdAQ4PR"
        Me.cmdAQ4PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ4PR.TabIndex = 109
        Me.cmdAQ4PR.Text = ".."
        Me.cmdAQ4PR.UseVisualStyleBackColor = True
        '
        'cmdAQ3PR
        '
        Me.cmdAQ3PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ3PR.Location = New System.Drawing.Point(541, 7)
        Me.cmdAQ3PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ3PR.Name = "cmdAQ3PR"
        Me.cmdAQ3PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ3PR.TabIndex = 107
        Me.cmdAQ3PR.Text = ".."
        Me.cmdAQ3PR.UseVisualStyleBackColor = True
        '
        'cmdAQ2PR
        '
        Me.cmdAQ2PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ2PR.Location = New System.Drawing.Point(400, 7)
        Me.cmdAQ2PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ2PR.Name = "cmdAQ2PR"
        Me.cmdAQ2PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ2PR.TabIndex = 105
        Me.cmdAQ2PR.Text = ".."
        Me.cmdAQ2PR.UseVisualStyleBackColor = True
        '
        'cmdAQ1PR
        '
        Me.cmdAQ1PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1PR.Location = New System.Drawing.Point(259, 7)
        Me.cmdAQ1PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1PR.Name = "cmdAQ1PR"
        Me.cmdAQ1PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1PR.TabIndex = 103
        Me.cmdAQ1PR.Text = ".."
        Me.cmdAQ1PR.UseVisualStyleBackColor = True
        '
        'cmdAQ0PR
        '
        Me.cmdAQ0PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0PR.Location = New System.Drawing.Point(118, 7)
        Me.cmdAQ0PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0PR.Name = "cmdAQ0PR"
        Me.cmdAQ0PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0PR.TabIndex = 101
        Me.cmdAQ0PR.Text = ".."
        Me.cmdAQ0PR.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label35.Location = New System.Drawing.Point(522, 32)
        Me.Label35.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(17, 14)
        Me.Label35.TabIndex = 269
        Me.Label35.Text = "%"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label36.Location = New System.Drawing.Point(522, 10)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 14)
        Me.Label36.TabIndex = 268
        Me.Label36.Text = "%"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label37.Location = New System.Drawing.Point(381, 32)
        Me.Label37.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(17, 14)
        Me.Label37.TabIndex = 267
        Me.Label37.Text = "%"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(381, 10)
        Me.Label38.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 14)
        Me.Label38.TabIndex = 266
        Me.Label38.Text = "%"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label39.Location = New System.Drawing.Point(240, 32)
        Me.Label39.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(17, 14)
        Me.Label39.TabIndex = 265
        Me.Label39.Text = "%"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label40.Location = New System.Drawing.Point(240, 10)
        Me.Label40.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(17, 14)
        Me.Label40.TabIndex = 264
        Me.Label40.Text = "%"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label41.Location = New System.Drawing.Point(99, 32)
        Me.Label41.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(17, 14)
        Me.Label41.TabIndex = 263
        Me.Label41.Text = "%"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label42.Location = New System.Drawing.Point(99, 10)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 14)
        Me.Label42.TabIndex = 262
        Me.Label42.Text = "%"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ7PR
        '
        Me.txtAQ7PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ7PR.Location = New System.Drawing.Point(484, 29)
        Me.txtAQ7PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ7PR.MaxLength = 3
        Me.txtAQ7PR.Name = "txtAQ7PR"
        Me.txtAQ7PR.ReadOnly = True
        Me.txtAQ7PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ7PR.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.txtAQ7PR, "0 ~ 100")
        '
        'txtAQ6PR
        '
        Me.txtAQ6PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ6PR.Location = New System.Drawing.Point(343, 29)
        Me.txtAQ6PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ6PR.MaxLength = 3
        Me.txtAQ6PR.Name = "txtAQ6PR"
        Me.txtAQ6PR.ReadOnly = True
        Me.txtAQ6PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ6PR.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.txtAQ6PR, "0 ~ 100")
        '
        'txtAQ5PR
        '
        Me.txtAQ5PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ5PR.Location = New System.Drawing.Point(202, 29)
        Me.txtAQ5PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5PR.MaxLength = 3
        Me.txtAQ5PR.Name = "txtAQ5PR"
        Me.txtAQ5PR.ReadOnly = True
        Me.txtAQ5PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ5PR.TabIndex = 110
        Me.ToolTip1.SetToolTip(Me.txtAQ5PR, "0 ~ 100")
        '
        'txtAQ4PR
        '
        Me.txtAQ4PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ4PR.Location = New System.Drawing.Point(61, 29)
        Me.txtAQ4PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4PR.MaxLength = 3
        Me.txtAQ4PR.Name = "txtAQ4PR"
        Me.txtAQ4PR.ReadOnly = True
        Me.txtAQ4PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ4PR.TabIndex = 108
        Me.ToolTip1.SetToolTip(Me.txtAQ4PR, "0 ~ 100")
        '
        'txtAQ3PR
        '
        Me.txtAQ3PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ3PR.Location = New System.Drawing.Point(484, 7)
        Me.txtAQ3PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3PR.MaxLength = 3
        Me.txtAQ3PR.Name = "txtAQ3PR"
        Me.txtAQ3PR.ReadOnly = True
        Me.txtAQ3PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ3PR.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtAQ3PR, "0 ~ 100")
        '
        'txtAQ2PR
        '
        Me.txtAQ2PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ2PR.Location = New System.Drawing.Point(343, 7)
        Me.txtAQ2PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2PR.MaxLength = 3
        Me.txtAQ2PR.Name = "txtAQ2PR"
        Me.txtAQ2PR.ReadOnly = True
        Me.txtAQ2PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ2PR.TabIndex = 104
        Me.ToolTip1.SetToolTip(Me.txtAQ2PR, "0 ~ 100")
        '
        'txtAQ1PR
        '
        Me.txtAQ1PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ1PR.Location = New System.Drawing.Point(202, 7)
        Me.txtAQ1PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1PR.MaxLength = 3
        Me.txtAQ1PR.Name = "txtAQ1PR"
        Me.txtAQ1PR.ReadOnly = True
        Me.txtAQ1PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ1PR.TabIndex = 102
        Me.ToolTip1.SetToolTip(Me.txtAQ1PR, "0 ~ 100")
        '
        'txtAQ0PR
        '
        Me.txtAQ0PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQ0PR.Location = New System.Drawing.Point(61, 7)
        Me.txtAQ0PR.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0PR.MaxLength = 3
        Me.txtAQ0PR.Name = "txtAQ0PR"
        Me.txtAQ0PR.ReadOnly = True
        Me.txtAQ0PR.Size = New System.Drawing.Size(56, 21)
        Me.txtAQ0PR.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtAQ0PR, "0 ~ 100")
        '
        'lblAQ6PR
        '
        Me.lblAQ6PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ6PR.Location = New System.Drawing.Point(313, 32)
        Me.lblAQ6PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ6PR.Name = "lblAQ6PR"
        Me.lblAQ6PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ6PR.TabIndex = 253
        Me.lblAQ6PR.Text = "AQ6"
        Me.lblAQ6PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ7PR
        '
        Me.lblAQ7PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ7PR.Location = New System.Drawing.Point(454, 32)
        Me.lblAQ7PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ7PR.Name = "lblAQ7PR"
        Me.lblAQ7PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ7PR.TabIndex = 252
        Me.lblAQ7PR.Text = "AQ7"
        Me.lblAQ7PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4PR
        '
        Me.lblAQ4PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PR.Location = New System.Drawing.Point(31, 32)
        Me.lblAQ4PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PR.Name = "lblAQ4PR"
        Me.lblAQ4PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PR.TabIndex = 251
        Me.lblAQ4PR.Text = "AQ4"
        Me.lblAQ4PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PR
        '
        Me.lblAQ5PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PR.Location = New System.Drawing.Point(172, 32)
        Me.lblAQ5PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PR.Name = "lblAQ5PR"
        Me.lblAQ5PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PR.TabIndex = 250
        Me.lblAQ5PR.Text = "AQ5"
        Me.lblAQ5PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PR
        '
        Me.lblAQ2PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PR.Location = New System.Drawing.Point(313, 10)
        Me.lblAQ2PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PR.Name = "lblAQ2PR"
        Me.lblAQ2PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PR.TabIndex = 249
        Me.lblAQ2PR.Text = "AQ2"
        Me.lblAQ2PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PR
        '
        Me.lblAQ3PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PR.Location = New System.Drawing.Point(454, 10)
        Me.lblAQ3PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PR.Name = "lblAQ3PR"
        Me.lblAQ3PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PR.TabIndex = 248
        Me.lblAQ3PR.Text = "AQ3"
        Me.lblAQ3PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PR
        '
        Me.lblAQ0PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PR.Location = New System.Drawing.Point(31, 10)
        Me.lblAQ0PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PR.Name = "lblAQ0PR"
        Me.lblAQ0PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PR.TabIndex = 247
        Me.lblAQ0PR.Text = "AQ0"
        Me.lblAQ0PR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PR
        '
        Me.lblAQ1PR.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PR.Location = New System.Drawing.Point(172, 10)
        Me.lblAQ1PR.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PR.Name = "lblAQ1PR"
        Me.lblAQ1PR.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PR.TabIndex = 246
        Me.lblAQ1PR.Text = "AQ1"
    End Sub

End Class
