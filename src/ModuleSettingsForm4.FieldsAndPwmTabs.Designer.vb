Partial Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtAQOffset0 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset15 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset14 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset12 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset13 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset10 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQOffset11 As System.Windows.Forms.TextBox
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents SSTabAQ As System.Windows.Forms.TabControl
    Friend WithEvents SSTabAnalog As System.Windows.Forms.TabControl
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents TabAQ As System.Windows.Forms.TabPage
    Friend WithEvents TabPA As System.Windows.Forms.TabPage
    Friend WithEvents TabPF As System.Windows.Forms.TabPage
    Friend WithEvents TabPR As System.Windows.Forms.TabPage
    Friend WithEvents TabABA As System.Windows.Forms.TabPage
    Friend WithEvents TabABF As System.Windows.Forms.TabPage
    Friend WithEvents TabABD As System.Windows.Forms.TabPage
    Friend WithEvents QueryLabel5 As System.Windows.Forms.Label
    Friend WithEvents QueryLabel4 As System.Windows.Forms.Label
    Friend WithEvents QueryLabel3 As System.Windows.Forms.Label
    Friend WithEvents QueryLabel2 As System.Windows.Forms.Label
    Friend WithEvents QueryLabel1 As System.Windows.Forms.Label
    Friend WithEvents QueryLabel0 As System.Windows.Forms.Label
    Friend WithEvents txtAQ5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0 As System.Windows.Forms.TextBox
    Friend WithEvents QueryButton5 As System.Windows.Forms.Button
    Friend WithEvents QueryButton4 As System.Windows.Forms.Button
    Friend WithEvents QueryButton3 As System.Windows.Forms.Button
    Friend WithEvents QueryButton2 As System.Windows.Forms.Button
    Friend WithEvents QueryButton1 As System.Windows.Forms.Button
    Friend WithEvents QueryButton0 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ5PA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ4PA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ3PA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ2PA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ1PA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ0PA As System.Windows.Forms.Button
    Friend WithEvents txtAQ5PA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PA As System.Windows.Forms.TextBox
    Friend WithEvents PreviewLabel4 As System.Windows.Forms.Label
    Friend WithEvents PreviewLabel5 As System.Windows.Forms.Label
    Friend WithEvents PreviewLabel2 As System.Windows.Forms.Label
    Friend WithEvents PreviewLabel3 As System.Windows.Forms.Label
    Friend WithEvents PreviewLabel0 As System.Windows.Forms.Label
    Friend WithEvents PreviewLabel1 As System.Windows.Forms.Label
    Friend WithEvents FilterButton5 As System.Windows.Forms.Button
    Friend WithEvents FilterButton4 As System.Windows.Forms.Button
    Friend WithEvents FilterButton3 As System.Windows.Forms.Button
    Friend WithEvents FilterButton2 As System.Windows.Forms.Button
    Friend WithEvents FilterButton1 As System.Windows.Forms.Button
    Friend WithEvents FilterButton0 As System.Windows.Forms.Button
    Friend WithEvents txtAQ5PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PF As System.Windows.Forms.TextBox
    Friend WithEvents FilterLabel4 As System.Windows.Forms.Label
    Friend WithEvents FilterLabel5 As System.Windows.Forms.Label
    Friend WithEvents FilterLabel2 As System.Windows.Forms.Label
    Friend WithEvents FilterLabel3 As System.Windows.Forms.Label
    Friend WithEvents FilterLabel0 As System.Windows.Forms.Label
    Friend WithEvents FilterLabel1 As System.Windows.Forms.Label
    Friend WithEvents cmdAQ5PR As System.Windows.Forms.Button
    Friend WithEvents cmdAQ4PR As System.Windows.Forms.Button
    Friend WithEvents cmdAQ3PR As System.Windows.Forms.Button
    Friend WithEvents cmdAQ2PR As System.Windows.Forms.Button
    Friend WithEvents cmdAQ1PR As System.Windows.Forms.Button
    Friend WithEvents cmdAQ0PR As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtAQ5PR As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PR As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PR As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PR As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PR As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PR As System.Windows.Forms.TextBox
    Friend WithEvents Aq4PrLabel As System.Windows.Forms.Label
    Friend WithEvents Aq5PrLabel As System.Windows.Forms.Label
    Friend WithEvents Aq2PrLabel As System.Windows.Forms.Label
    Friend WithEvents Aq3PrLabel As System.Windows.Forms.Label
    Friend WithEvents Aq0PrLabel As System.Windows.Forms.Label
    Friend WithEvents Aq1PrLabel As System.Windows.Forms.Label
    Friend WithEvents cmdAQ2ABA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ1ABA As System.Windows.Forms.Button
    Friend WithEvents cmdAQ0ABA As System.Windows.Forms.Button
    Friend WithEvents txtAQ2ABA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1ABA As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0ABA As System.Windows.Forms.TextBox
    Friend WithEvents Aq2AbaLabel As System.Windows.Forms.Label
    Friend WithEvents Aq0AbaLabel As System.Windows.Forms.Label
    Friend WithEvents Aq1AbaLabel As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        '
        'txtAQOffset0
        '
        Me.txtAQOffset0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset0.Location = New System.Drawing.Point(88, 32)
        Me.txtAQOffset0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset0.MaxLength = 5
        Me.txtAQOffset0.Name = "txtAQOffset0"
        Me.txtAQOffset0.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset0.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.txtAQOffset0, "-1000 ~ 1000")
        '
        'txtAQOffset1
        '
        Me.txtAQOffset1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset1.Location = New System.Drawing.Point(181, 32)
        Me.txtAQOffset1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset1.MaxLength = 5
        Me.txtAQOffset1.Name = "txtAQOffset1"
        Me.txtAQOffset1.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset1.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtAQOffset1, "-1000 ~ 1000")
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(99, 192)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 5
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(89, 21)
        Me.txtTimeout.TabIndex = 10
        Me.txtTimeout.Text = "0"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 32767")
        '
        'txtAQOffset15
        '
        Me.txtAQOffset15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset15.Location = New System.Drawing.Point(274, 56)
        Me.txtAQOffset15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset15.MaxLength = 5
        Me.txtAQOffset15.Name = "txtAQOffset15"
        Me.txtAQOffset15.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset15.TabIndex = 56
        Me.ToolTip1.SetToolTip(Me.txtAQOffset15, "-1000 ~ 1000")
        '
        'txtAQOffset14
        '
        Me.txtAQOffset14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAQOffset14.Location = New System.Drawing.Point(181, 56)
        Me.txtAQOffset14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset14.MaxLength = 5
        Me.txtAQOffset14.Name = "txtAQOffset14"
        Me.txtAQOffset14.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset14.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.txtAQOffset14, "-1000 ~ 1000")
        '
        'txtAQOffset12
        '
        Me.txtAQOffset12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset12.Location = New System.Drawing.Point(274, 32)
        Me.txtAQOffset12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset12.MaxLength = 5
        Me.txtAQOffset12.Name = "txtAQOffset12"
        Me.txtAQOffset12.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset12.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.txtAQOffset12, "-1000 ~ 1000")
        '
        'txtAQOffset13
        '
        Me.txtAQOffset13.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset13.Location = New System.Drawing.Point(88, 56)
        Me.txtAQOffset13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset13.MaxLength = 5
        Me.txtAQOffset13.Name = "txtAQOffset13"
        Me.txtAQOffset13.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset13.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.txtAQOffset13, "-1000 ~ 1000")
        '
        'txtAQOffset10
        '
        Me.txtAQOffset10.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset10.Location = New System.Drawing.Point(88, 32)
        Me.txtAQOffset10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset10.MaxLength = 5
        Me.txtAQOffset10.Name = "txtAQOffset10"
        Me.txtAQOffset10.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset10.TabIndex = 51
        Me.ToolTip1.SetToolTip(Me.txtAQOffset10, "-1000 ~ 1000")
        '
        'txtAQOffset11
        '
        Me.txtAQOffset11.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQOffset11.Location = New System.Drawing.Point(181, 32)
        Me.txtAQOffset11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQOffset11.MaxLength = 5
        Me.txtAQOffset11.Name = "txtAQOffset11"
        Me.txtAQOffset11.Size = New System.Drawing.Size(54, 21)
        Me.txtAQOffset11.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.txtAQOffset11, "-1000 ~ 1000")
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTabAQ)
        Me.picModule.Controls.Add(Me.SSTabAnalog)
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(759, 625)
        Me.picModule.TabIndex = 5
        '
        'SSTabAQ
        '
        Me.SSTabAQ.Controls.Add(Me.TabAQ)
        Me.SSTabAQ.Controls.Add(Me.TabPA)
        Me.SSTabAQ.Controls.Add(Me.TabPF)
        Me.SSTabAQ.Controls.Add(Me.TabPR)
        Me.SSTabAQ.Controls.Add(Me.TabABA)
        Me.SSTabAQ.Controls.Add(Me.TabABF)
        Me.SSTabAQ.Controls.Add(Me.TabABD)
        Me.SSTabAQ.Location = New System.Drawing.Point(12, 296)
        Me.SSTabAQ.Name = "SSTabAQ"
        Me.SSTabAQ.SelectedIndex = 0
        Me.SSTabAQ.Size = New System.Drawing.Size(706, 84)
        Me.SSTabAQ.TabIndex = 71
        '
        'TabAQ
        '
        Me.TabAQ.BackColor = System.Drawing.SystemColors.Control
        Me.TabAQ.Controls.Add(Me.QueryLabel5)
        Me.TabAQ.Controls.Add(Me.QueryLabel4)
        Me.TabAQ.Controls.Add(Me.QueryLabel3)
        Me.TabAQ.Controls.Add(Me.QueryLabel2)
        Me.TabAQ.Controls.Add(Me.QueryLabel1)
        Me.TabAQ.Controls.Add(Me.txtAQ5)
        Me.TabAQ.Controls.Add(Me.txtAQ4)
        Me.TabAQ.Controls.Add(Me.QueryButton5)
        Me.TabAQ.Controls.Add(Me.QueryButton4)
        Me.TabAQ.Controls.Add(Me.txtAQ3)
        Me.TabAQ.Controls.Add(Me.txtAQ2)
        Me.TabAQ.Controls.Add(Me.QueryButton3)
        Me.TabAQ.Controls.Add(Me.QueryButton2)
        Me.TabAQ.Controls.Add(Me.txtAQ1)
        Me.TabAQ.Controls.Add(Me.txtAQ0)
        Me.TabAQ.Controls.Add(Me.QueryLabel0)
        Me.TabAQ.Controls.Add(Me.QueryButton1)
        Me.TabAQ.Controls.Add(Me.QueryButton0)
        Me.TabAQ.Location = New System.Drawing.Point(4, 22)
        Me.TabAQ.Name = "TabAQ"
        Me.TabAQ.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAQ.Size = New System.Drawing.Size(698, 58)
        Me.TabAQ.TabIndex = 0
        Me.TabAQ.Text = " AQ "
        '
        'QueryLabel5
        '
        Me.QueryLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel5.Location = New System.Drawing.Point(332, 32)
        Me.QueryLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel5.Name = "QueryLabel5"
        Me.QueryLabel5.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel5.TabIndex = 240
        Me.QueryLabel5.Text = "AQ5"
        Me.QueryLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'QueryLabel4
        '
        Me.QueryLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel4.Location = New System.Drawing.Point(191, 32)
        Me.QueryLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel4.Name = "QueryLabel4"
        Me.QueryLabel4.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel4.TabIndex = 239
        Me.QueryLabel4.Text = "AQ4"
        Me.QueryLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'QueryLabel3
        '
        Me.QueryLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel3.Location = New System.Drawing.Point(50, 32)
        Me.QueryLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel3.Name = "QueryLabel3"
        Me.QueryLabel3.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel3.TabIndex = 238
        Me.QueryLabel3.Text = "AQ3"
        Me.QueryLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'QueryLabel2
        '
        Me.QueryLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel2.Location = New System.Drawing.Point(332, 10)
        Me.QueryLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel2.Name = "QueryLabel2"
        Me.QueryLabel2.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel2.TabIndex = 237
        Me.QueryLabel2.Text = "AQ2"
        Me.QueryLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'QueryLabel1
        '
        Me.QueryLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel1.Location = New System.Drawing.Point(191, 10)
        Me.QueryLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel1.Name = "QueryLabel1"
        Me.QueryLabel1.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel1.TabIndex = 236
        Me.QueryLabel1.Text = "AQ1"
        Me.QueryLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAQ5
        '
        Me.txtAQ5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ5.Location = New System.Drawing.Point(362, 29)
        Me.txtAQ5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ5.MaxLength = 4
        Me.txtAQ5.Name = "txtAQ5"
        Me.txtAQ5.ReadOnly = True
        Me.txtAQ5.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ5.TabIndex = 110
        '
        'txtAQ4
        '
        Me.txtAQ4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ4.Location = New System.Drawing.Point(221, 29)
        Me.txtAQ4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ4.MaxLength = 4
        Me.txtAQ4.Name = "txtAQ4"
        Me.txtAQ4.ReadOnly = True
        Me.txtAQ4.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ4.TabIndex = 108
        '
        'QueryButton5
        '
        Me.QueryButton5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton5.Location = New System.Drawing.Point(417, 29)
        Me.QueryButton5.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton5.Name = "QueryButton5"
        Me.QueryButton5.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton5.TabIndex = 111
        Me.QueryButton5.Text = ".."
        Me.QueryButton5.UseVisualStyleBackColor = True
        '
        'QueryButton4
        '
        Me.QueryButton4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton4.Location = New System.Drawing.Point(276, 29)
        Me.QueryButton4.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton4.Name = "QueryButton4"
        Me.QueryButton4.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton4.TabIndex = 109
        Me.QueryButton4.Text = ".."
        Me.QueryButton4.UseVisualStyleBackColor = True
        '
        'txtAQ3
        '
        Me.txtAQ3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ3.Location = New System.Drawing.Point(80, 29)
        Me.txtAQ3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ3.MaxLength = 4
        Me.txtAQ3.Name = "txtAQ3"
        Me.txtAQ3.ReadOnly = True
        Me.txtAQ3.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ3.TabIndex = 106
        '
        'txtAQ2
        '
        Me.txtAQ2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ2.Location = New System.Drawing.Point(362, 7)
        Me.txtAQ2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ2.MaxLength = 4
        Me.txtAQ2.Name = "txtAQ2"
        Me.txtAQ2.ReadOnly = True
        Me.txtAQ2.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ2.TabIndex = 104
        '
        'QueryButton3
        '
        Me.QueryButton3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton3.Location = New System.Drawing.Point(135, 29)
        Me.QueryButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton3.Name = "QueryButton3"
        Me.QueryButton3.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton3.TabIndex = 107
        Me.QueryButton3.Text = ".."
        Me.QueryButton3.UseVisualStyleBackColor = True
        '
        'QueryButton2
        '
        Me.QueryButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton2.Location = New System.Drawing.Point(417, 7)
        Me.QueryButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton2.Name = "QueryButton2"
        Me.QueryButton2.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton2.TabIndex = 105
        Me.QueryButton2.Text = ".."
        Me.QueryButton2.UseVisualStyleBackColor = True
        '
        'txtAQ1
        '
        Me.txtAQ1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ1.Location = New System.Drawing.Point(221, 7)
        Me.txtAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ1.MaxLength = 4
        Me.txtAQ1.Name = "txtAQ1"
        Me.txtAQ1.ReadOnly = True
        Me.txtAQ1.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ1.TabIndex = 102
        '
        'txtAQ0
        '
        Me.txtAQ0.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.txtAQ0.Location = New System.Drawing.Point(80, 7)
        Me.txtAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAQ0.MaxLength = 4
        Me.txtAQ0.Name = "txtAQ0"
        Me.txtAQ0.ReadOnly = True
        Me.txtAQ0.Size = New System.Drawing.Size(54, 21)
        Me.txtAQ0.TabIndex = 100
        '
        'QueryLabel0
        '
        Me.QueryLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.QueryLabel0.Location = New System.Drawing.Point(50, 10)
        Me.QueryLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.QueryLabel0.Name = "QueryLabel0"
        Me.QueryLabel0.Size = New System.Drawing.Size(29, 14)
        Me.QueryLabel0.TabIndex = 223
        Me.QueryLabel0.Text = "AQ0"
        Me.QueryLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'QueryButton1
        '
        Me.QueryButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton1.Location = New System.Drawing.Point(276, 7)
        Me.QueryButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton1.Name = "QueryButton1"
        Me.QueryButton1.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton1.TabIndex = 103
        Me.QueryButton1.Text = ".."
        Me.QueryButton1.UseVisualStyleBackColor = True
        '
        'QueryButton0
        '
        Me.QueryButton0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryButton0.Location = New System.Drawing.Point(135, 7)
        Me.QueryButton0.Margin = New System.Windows.Forms.Padding(2)
        Me.QueryButton0.Name = "QueryButton0"
        Me.QueryButton0.Size = New System.Drawing.Size(21, 21)
        Me.QueryButton0.TabIndex = 101
        Me.QueryButton0.Text = ".."
        Me.QueryButton0.UseVisualStyleBackColor = True
        '
        'TabPA
        '
        Me.TabPA.BackColor = System.Drawing.SystemColors.Control
        Me.TabPA.Controls.Add(Me.cmdAQ5PA)
        Me.TabPA.Controls.Add(Me.cmdAQ4PA)
        Me.TabPA.Controls.Add(Me.cmdAQ3PA)
        Me.TabPA.Controls.Add(Me.cmdAQ2PA)
        Me.TabPA.Controls.Add(Me.cmdAQ1PA)
        Me.TabPA.Controls.Add(Me.cmdAQ0PA)
        Me.TabPA.Controls.Add(Me.txtAQ5PA)
        Me.TabPA.Controls.Add(Me.txtAQ4PA)
        Me.TabPA.Controls.Add(Me.txtAQ3PA)
        Me.TabPA.Controls.Add(Me.txtAQ2PA)
        Me.TabPA.Controls.Add(Me.txtAQ1PA)
        Me.TabPA.Controls.Add(Me.txtAQ0PA)
        Me.TabPA.Controls.Add(Me.PreviewLabel4)
        Me.TabPA.Controls.Add(Me.PreviewLabel5)
        Me.TabPA.Controls.Add(Me.PreviewLabel2)
        Me.TabPA.Controls.Add(Me.PreviewLabel3)
        Me.TabPA.Controls.Add(Me.PreviewLabel0)
        Me.TabPA.Controls.Add(Me.PreviewLabel1)
        Me.TabPA.Location = New System.Drawing.Point(4, 22)
        Me.TabPA.Name = "TabPA"
        Me.TabPA.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPA.Size = New System.Drawing.Size(698, 58)
        Me.TabPA.TabIndex = 1
        Me.TabPA.Text = "PWM Amplitude"
        '
        'cmdAQ5PA
        '
        Me.cmdAQ5PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ5PA.Location = New System.Drawing.Point(417, 29)
        Me.cmdAQ5PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ5PA.Name = "cmdAQ5PA"
        Me.cmdAQ5PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ5PA.TabIndex = 111
        Me.cmdAQ5PA.Text = ".."
        Me.cmdAQ5PA.UseVisualStyleBackColor = True
        '
        'cmdAQ4PA
        '
        Me.cmdAQ4PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ4PA.Location = New System.Drawing.Point(276, 29)
        Me.cmdAQ4PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ4PA.Name = "cmdAQ4PA"
        Me.cmdAQ4PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ4PA.TabIndex = 109
        Me.cmdAQ4PA.Text = ".."
        Me.cmdAQ4PA.UseVisualStyleBackColor = True
        '
        'cmdAQ3PA
        '
        Me.cmdAQ3PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ3PA.Location = New System.Drawing.Point(135, 29)
        Me.cmdAQ3PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ3PA.Name = "cmdAQ3PA"
        Me.cmdAQ3PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ3PA.TabIndex = 107
        Me.cmdAQ3PA.Text = ".."
        Me.cmdAQ3PA.UseVisualStyleBackColor = True
        '
        'cmdAQ2PA
        '
        Me.cmdAQ2PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ2PA.Location = New System.Drawing.Point(417, 7)
        Me.cmdAQ2PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ2PA.Name = "cmdAQ2PA"
        Me.cmdAQ2PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ2PA.TabIndex = 105
        Me.cmdAQ2PA.Text = ".."
        Me.cmdAQ2PA.UseVisualStyleBackColor = True
        '
        'cmdAQ1PA
        '
        Me.cmdAQ1PA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1PA.Location = New System.Drawing.Point(276, 7)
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
        Me.cmdAQ0PA.Location = New System.Drawing.Point(135, 7)
        Me.cmdAQ0PA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0PA.Name = "cmdAQ0PA"
        Me.cmdAQ0PA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0PA.TabIndex = 101
        Me.cmdAQ0PA.Text = ".."
        Me.cmdAQ0PA.UseVisualStyleBackColor = True
        '
        'PreviewLabel4
        '
        Me.PreviewLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel4.Location = New System.Drawing.Point(191, 32)
        Me.PreviewLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel4.Name = "PreviewLabel4"
        Me.PreviewLabel4.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel4.TabIndex = 251
        Me.PreviewLabel4.Text = "AQ4"
        Me.PreviewLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewLabel5
        '
        Me.PreviewLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel5.Location = New System.Drawing.Point(332, 32)
        Me.PreviewLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel5.Name = "PreviewLabel5"
        Me.PreviewLabel5.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel5.TabIndex = 250
        Me.PreviewLabel5.Text = "AQ5"
        Me.PreviewLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewLabel2
        '
        Me.PreviewLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel2.Location = New System.Drawing.Point(332, 10)
        Me.PreviewLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel2.Name = "PreviewLabel2"
        Me.PreviewLabel2.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel2.TabIndex = 249
        Me.PreviewLabel2.Text = "AQ2"
        Me.PreviewLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewLabel3
        '
        Me.PreviewLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel3.Location = New System.Drawing.Point(50, 32)
        Me.PreviewLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel3.Name = "PreviewLabel3"
        Me.PreviewLabel3.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel3.TabIndex = 248
        Me.PreviewLabel3.Text = "AQ3"
        Me.PreviewLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewLabel0
        '
        Me.PreviewLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel0.Location = New System.Drawing.Point(50, 10)
        Me.PreviewLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel0.Name = "PreviewLabel0"
        Me.PreviewLabel0.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel0.TabIndex = 247
        Me.PreviewLabel0.Text = "AQ0"
        Me.PreviewLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PreviewLabel1
        '
        Me.PreviewLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.PreviewLabel1.Location = New System.Drawing.Point(191, 10)
        Me.PreviewLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.PreviewLabel1.Name = "PreviewLabel1"
        Me.PreviewLabel1.Size = New System.Drawing.Size(29, 14)
        Me.PreviewLabel1.TabIndex = 246
        Me.PreviewLabel1.Text = "AQ1"
        Me.PreviewLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPF
        '
        Me.TabPF.BackColor = System.Drawing.SystemColors.Control
        Me.TabPF.Controls.Add(Me.FilterButton5)
        Me.TabPF.Controls.Add(Me.FilterButton4)
        Me.TabPF.Controls.Add(Me.FilterButton3)
        Me.TabPF.Controls.Add(Me.FilterButton2)
        Me.TabPF.Controls.Add(Me.FilterButton1)
        Me.TabPF.Controls.Add(Me.FilterButton0)
        Me.TabPF.Controls.Add(Me.txtAQ5PF)
        Me.TabPF.Controls.Add(Me.txtAQ4PF)
        Me.TabPF.Controls.Add(Me.txtAQ3PF)
        Me.TabPF.Controls.Add(Me.txtAQ2PF)
        Me.TabPF.Controls.Add(Me.txtAQ1PF)
        Me.TabPF.Controls.Add(Me.txtAQ0PF)
        Me.TabPF.Controls.Add(Me.FilterLabel4)
        Me.TabPF.Controls.Add(Me.FilterLabel5)
        Me.TabPF.Controls.Add(Me.FilterLabel2)
        Me.TabPF.Controls.Add(Me.FilterLabel3)
        Me.TabPF.Controls.Add(Me.FilterLabel0)
        Me.TabPF.Controls.Add(Me.FilterLabel1)
        Me.TabPF.Location = New System.Drawing.Point(4, 22)
        Me.TabPF.Name = "TabPF"
        Me.TabPF.Size = New System.Drawing.Size(698, 58)
        Me.TabPF.TabIndex = 5
        Me.TabPF.Text = "PWM Frequency"
        '
        'FilterButton5
        '
        Me.FilterButton5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton5.Location = New System.Drawing.Point(417, 29)
        Me.FilterButton5.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton5.Name = "FilterButton5"
        Me.FilterButton5.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton5.TabIndex = 111
        Me.FilterButton5.Text = ".."
        Me.FilterButton5.UseVisualStyleBackColor = True
        '
        'FilterButton4
        '
        Me.FilterButton4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton4.Location = New System.Drawing.Point(276, 29)
        Me.FilterButton4.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton4.Name = "FilterButton4"
        Me.FilterButton4.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton4.TabIndex = 109
        Me.FilterButton4.Text = ".."
        Me.FilterButton4.UseVisualStyleBackColor = True
        '
        'FilterButton3
        '
        Me.FilterButton3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton3.Location = New System.Drawing.Point(135, 29)
        Me.FilterButton3.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton3.Name = "FilterButton3"
        Me.FilterButton3.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton3.TabIndex = 107
        Me.FilterButton3.Text = ".."
        Me.FilterButton3.UseVisualStyleBackColor = True
        '
        'FilterButton2
        '
        Me.FilterButton2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton2.Location = New System.Drawing.Point(417, 7)
        Me.FilterButton2.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton2.Name = "FilterButton2"
        Me.FilterButton2.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton2.TabIndex = 105
        Me.FilterButton2.Text = ".."
        Me.FilterButton2.UseVisualStyleBackColor = True
        '
        'FilterButton1
        '
        Me.FilterButton1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton1.Location = New System.Drawing.Point(276, 7)
        Me.FilterButton1.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton1.Name = "FilterButton1"
        Me.FilterButton1.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton1.TabIndex = 103
        Me.FilterButton1.Text = ".."
        Me.FilterButton1.UseVisualStyleBackColor = True
        '
        'FilterButton0
        '
        Me.FilterButton0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FilterButton0.Location = New System.Drawing.Point(135, 7)
        Me.FilterButton0.Margin = New System.Windows.Forms.Padding(2)
        Me.FilterButton0.Name = "FilterButton0"
        Me.FilterButton0.Size = New System.Drawing.Size(21, 21)
        Me.FilterButton0.TabIndex = 101
        Me.FilterButton0.Text = ".."
        Me.FilterButton0.UseVisualStyleBackColor = True
        '
        'FilterLabel4
        '
        Me.FilterLabel4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel4.Location = New System.Drawing.Point(191, 32)
        Me.FilterLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel4.Name = "FilterLabel4"
        Me.FilterLabel4.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel4.TabIndex = 251
        Me.FilterLabel4.Text = "AQ4"
        Me.FilterLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilterLabel5
        '
        Me.FilterLabel5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel5.Location = New System.Drawing.Point(332, 32)
        Me.FilterLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel5.Name = "FilterLabel5"
        Me.FilterLabel5.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel5.TabIndex = 250
        Me.FilterLabel5.Text = "AQ5"
        Me.FilterLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilterLabel2
        '
        Me.FilterLabel2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel2.Location = New System.Drawing.Point(332, 10)
        Me.FilterLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel2.Name = "FilterLabel2"
        Me.FilterLabel2.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel2.TabIndex = 249
        Me.FilterLabel2.Text = "AQ2"
        Me.FilterLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilterLabel3
        '
        Me.FilterLabel3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel3.Location = New System.Drawing.Point(50, 32)
        Me.FilterLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel3.Name = "FilterLabel3"
        Me.FilterLabel3.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel3.TabIndex = 248
        Me.FilterLabel3.Text = "AQ3"
        Me.FilterLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilterLabel0
        '
        Me.FilterLabel0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel0.Location = New System.Drawing.Point(50, 10)
        Me.FilterLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel0.Name = "FilterLabel0"
        Me.FilterLabel0.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel0.TabIndex = 247
        Me.FilterLabel0.Text = "AQ0"
        Me.FilterLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FilterLabel1
        '
        Me.FilterLabel1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.FilterLabel1.Location = New System.Drawing.Point(191, 10)
        Me.FilterLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.FilterLabel1.Name = "FilterLabel1"
        Me.FilterLabel1.Size = New System.Drawing.Size(29, 14)
        Me.FilterLabel1.TabIndex = 246
        Me.FilterLabel1.Text = "AQ1"
        Me.FilterLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPR
        '
        Me.TabPR.BackColor = System.Drawing.SystemColors.Control
        Me.TabPR.Controls.Add(Me.cmdAQ5PR)
        Me.TabPR.Controls.Add(Me.cmdAQ4PR)
        Me.TabPR.Controls.Add(Me.cmdAQ3PR)
        Me.TabPR.Controls.Add(Me.cmdAQ2PR)
        Me.TabPR.Controls.Add(Me.cmdAQ1PR)
        Me.TabPR.Controls.Add(Me.cmdAQ0PR)
        Me.TabPR.Controls.Add(Me.Label36)
        Me.TabPR.Controls.Add(Me.Label38)
        Me.TabPR.Controls.Add(Me.Label39)
        Me.TabPR.Controls.Add(Me.Label40)
        Me.TabPR.Controls.Add(Me.Label41)
        Me.TabPR.Controls.Add(Me.Label42)
        Me.TabPR.Controls.Add(Me.txtAQ5PR)
        Me.TabPR.Controls.Add(Me.txtAQ4PR)
        Me.TabPR.Controls.Add(Me.txtAQ3PR)
        Me.TabPR.Controls.Add(Me.txtAQ2PR)
        Me.TabPR.Controls.Add(Me.txtAQ1PR)
        Me.TabPR.Controls.Add(Me.txtAQ0PR)
        Me.TabPR.Controls.Add(Me.Aq4PrLabel)
        Me.TabPR.Controls.Add(Me.Aq5PrLabel)
        Me.TabPR.Controls.Add(Me.Aq2PrLabel)
        Me.TabPR.Controls.Add(Me.Aq3PrLabel)
        Me.TabPR.Controls.Add(Me.Aq0PrLabel)
        Me.TabPR.Controls.Add(Me.Aq1PrLabel)
        Me.TabPR.Location = New System.Drawing.Point(4, 22)
        Me.TabPR.Name = "TabPR"
        Me.TabPR.Size = New System.Drawing.Size(698, 58)
        Me.TabPR.TabIndex = 2
        Me.TabPR.Text = "PWM Duty Ratio"
        '
        'cmdAQ5PR
        '
        Me.cmdAQ5PR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ5PR.Location = New System.Drawing.Point(419, 29)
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
        Me.cmdAQ4PR.Location = New System.Drawing.Point(278, 29)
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
        Me.cmdAQ3PR.Location = New System.Drawing.Point(137, 29)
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
        Me.cmdAQ2PR.Location = New System.Drawing.Point(419, 7)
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
        Me.cmdAQ1PR.Location = New System.Drawing.Point(278, 7)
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
        Me.cmdAQ0PR.Location = New System.Drawing.Point(137, 7)
        Me.cmdAQ0PR.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0PR.Name = "cmdAQ0PR"
        Me.cmdAQ0PR.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0PR.TabIndex = 101
        Me.cmdAQ0PR.Text = ".."
        Me.cmdAQ0PR.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label36.Location = New System.Drawing.Point(118, 32)
        Me.Label36.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(17, 14)
        Me.Label36.TabIndex = 268
        Me.Label36.Text = "%"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label38.Location = New System.Drawing.Point(400, 10)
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
        Me.Label39.Location = New System.Drawing.Point(400, 32)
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
        Me.Label40.Location = New System.Drawing.Point(259, 10)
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
        Me.Label41.Location = New System.Drawing.Point(259, 32)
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
        Me.Label42.Location = New System.Drawing.Point(118, 10)
        Me.Label42.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(17, 14)
        Me.Label42.TabIndex = 262
        Me.Label42.Text = "%"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq4PrLabel
        '
        Me.Aq4PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq4PrLabel.Location = New System.Drawing.Point(191, 32)
        Me.Aq4PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq4PrLabel.Name = "Aq4PrLabel"
        Me.Aq4PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq4PrLabel.TabIndex = 251
        Me.Aq4PrLabel.Text = "AQ4"
        Me.Aq4PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq5PrLabel
        '
        Me.Aq5PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq5PrLabel.Location = New System.Drawing.Point(332, 32)
        Me.Aq5PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq5PrLabel.Name = "Aq5PrLabel"
        Me.Aq5PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq5PrLabel.TabIndex = 250
        Me.Aq5PrLabel.Text = "AQ5"
        Me.Aq5PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq2PrLabel
        '
        Me.Aq2PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq2PrLabel.Location = New System.Drawing.Point(332, 10)
        Me.Aq2PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq2PrLabel.Name = "Aq2PrLabel"
        Me.Aq2PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq2PrLabel.TabIndex = 249
        Me.Aq2PrLabel.Text = "AQ2"
        Me.Aq2PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq3PrLabel
        '
        Me.Aq3PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq3PrLabel.Location = New System.Drawing.Point(50, 32)
        Me.Aq3PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq3PrLabel.Name = "Aq3PrLabel"
        Me.Aq3PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq3PrLabel.TabIndex = 248
        Me.Aq3PrLabel.Text = "AQ3"
        Me.Aq3PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq0PrLabel
        '
        Me.Aq0PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq0PrLabel.Location = New System.Drawing.Point(50, 10)
        Me.Aq0PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq0PrLabel.Name = "Aq0PrLabel"
        Me.Aq0PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq0PrLabel.TabIndex = 247
        Me.Aq0PrLabel.Text = "AQ0"
        Me.Aq0PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Aq1PrLabel
        '
        Me.Aq1PrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Aq1PrLabel.Location = New System.Drawing.Point(191, 10)
        Me.Aq1PrLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Aq1PrLabel.Name = "Aq1PrLabel"
        Me.Aq1PrLabel.Size = New System.Drawing.Size(29, 14)
        Me.Aq1PrLabel.TabIndex = 246
        Me.Aq1PrLabel.Text = "AQ1"
        Me.Aq1PrLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabABA
        '
        Me.TabABA.BackColor = System.Drawing.SystemColors.Control
        Me.TabABA.Controls.Add(Me.cmdAQ2ABA)
        Me.TabABA.Controls.Add(Me.cmdAQ1ABA)
        Me.TabABA.Controls.Add(Me.cmdAQ0ABA)
        Me.TabABA.Controls.Add(Me.txtAQ2ABA)
        Me.TabABA.Controls.Add(Me.txtAQ1ABA)
        Me.TabABA.Controls.Add(Me.txtAQ0ABA)
        Me.TabABA.Controls.Add(Me.Aq2AbaLabel)
        Me.TabABA.Controls.Add(Me.Aq0AbaLabel)
        Me.TabABA.Controls.Add(Me.Aq1AbaLabel)
        Me.TabABA.Location = New System.Drawing.Point(4, 22)
        Me.TabABA.Name = "TabABA"
        Me.TabABA.Size = New System.Drawing.Size(698, 58)
        Me.TabABA.TabIndex = 3
        Me.TabABA.Text = "AB-Phase Amplitude"
        '
        'cmdAQ2ABA
        '
        Me.cmdAQ2ABA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ2ABA.Location = New System.Drawing.Point(546, 19)
        Me.cmdAQ2ABA.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ2ABA.Name = "cmdAQ2ABA"
        Me.cmdAQ2ABA.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ2ABA.TabIndex = 105
        Me.cmdAQ2ABA.Text = ".."

    End Sub

End Class
