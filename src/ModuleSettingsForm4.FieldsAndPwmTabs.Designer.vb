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
    Friend WithEvents lblAQ5 As System.Windows.Forms.Label
    Friend WithEvents lblAQ4 As System.Windows.Forms.Label
    Friend WithEvents lblAQ3 As System.Windows.Forms.Label
    Friend WithEvents lblAQ2 As System.Windows.Forms.Label
    Friend WithEvents lblAQ1 As System.Windows.Forms.Label
    Friend WithEvents lblAQ0 As System.Windows.Forms.Label
    Friend WithEvents txtAQ5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0 As System.Windows.Forms.TextBox
    Friend WithEvents cmdAQ5 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ4 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ3 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ2 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ1 As System.Windows.Forms.Button
    Friend WithEvents cmdAQ0 As System.Windows.Forms.Button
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
    Friend WithEvents lblAQ4PA As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PA As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PA As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PA As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PA As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PA As System.Windows.Forms.Label
    Friend WithEvents cmdAQ5PF As System.Windows.Forms.Button
    Friend WithEvents cmdAQ4PF As System.Windows.Forms.Button
    Friend WithEvents cmdAQ3PF As System.Windows.Forms.Button
    Friend WithEvents cmdAQ2PF As System.Windows.Forms.Button
    Friend WithEvents cmdAQ1PF As System.Windows.Forms.Button
    Friend WithEvents cmdAQ0PF As System.Windows.Forms.Button
    Friend WithEvents txtAQ5PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ4PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ3PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ2PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ1PF As System.Windows.Forms.TextBox
    Friend WithEvents txtAQ0PF As System.Windows.Forms.TextBox
    Friend WithEvents lblAQ4PF As System.Windows.Forms.Label
    Friend WithEvents lblAQ5PF As System.Windows.Forms.Label
    Friend WithEvents lblAQ2PF As System.Windows.Forms.Label
    Friend WithEvents lblAQ3PF As System.Windows.Forms.Label
    Friend WithEvents lblAQ0PF As System.Windows.Forms.Label
    Friend WithEvents lblAQ1PF As System.Windows.Forms.Label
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
        Me.TabAQ.Controls.Add(Me.lblAQ5)
        Me.TabAQ.Controls.Add(Me.lblAQ4)
        Me.TabAQ.Controls.Add(Me.lblAQ3)
        Me.TabAQ.Controls.Add(Me.lblAQ2)
        Me.TabAQ.Controls.Add(Me.lblAQ1)
        Me.TabAQ.Controls.Add(Me.txtAQ5)
        Me.TabAQ.Controls.Add(Me.txtAQ4)
        Me.TabAQ.Controls.Add(Me.cmdAQ5)
        Me.TabAQ.Controls.Add(Me.cmdAQ4)
        Me.TabAQ.Controls.Add(Me.txtAQ3)
        Me.TabAQ.Controls.Add(Me.txtAQ2)
        Me.TabAQ.Controls.Add(Me.cmdAQ3)
        Me.TabAQ.Controls.Add(Me.cmdAQ2)
        Me.TabAQ.Controls.Add(Me.txtAQ1)
        Me.TabAQ.Controls.Add(Me.txtAQ0)
        Me.TabAQ.Controls.Add(Me.lblAQ0)
        Me.TabAQ.Controls.Add(Me.cmdAQ1)
        Me.TabAQ.Controls.Add(Me.cmdAQ0)
        Me.TabAQ.Location = New System.Drawing.Point(4, 22)
        Me.TabAQ.Name = "TabAQ"
        Me.TabAQ.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAQ.Size = New System.Drawing.Size(698, 58)
        Me.TabAQ.TabIndex = 0
        Me.TabAQ.Text = " AQ "
        '
        'lblAQ5
        '
        Me.lblAQ5.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5.Location = New System.Drawing.Point(332, 32)
        Me.lblAQ5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5.Name = "QueryLabel5"
        Me.lblAQ5.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5.TabIndex = 240
        Me.lblAQ5.Text = "AQ5"
        Me.lblAQ5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ4
        '
        Me.lblAQ4.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4.Location = New System.Drawing.Point(191, 32)
        Me.lblAQ4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4.Name = "QueryLabel4"
        Me.lblAQ4.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4.TabIndex = 239
        Me.lblAQ4.Text = "AQ4"
        Me.lblAQ4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3
        '
        Me.lblAQ3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3.Location = New System.Drawing.Point(50, 32)
        Me.lblAQ3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3.Name = "QueryLabel3"
        Me.lblAQ3.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3.TabIndex = 238
        Me.lblAQ3.Text = "AQ3"
        Me.lblAQ3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2
        '
        Me.lblAQ2.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2.Location = New System.Drawing.Point(332, 10)
        Me.lblAQ2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2.Name = "QueryLabel2"
        Me.lblAQ2.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2.TabIndex = 237
        Me.lblAQ2.Text = "AQ2"
        Me.lblAQ2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1
        '
        Me.lblAQ1.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1.Location = New System.Drawing.Point(191, 10)
        Me.lblAQ1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1.Name = "QueryLabel1"
        Me.lblAQ1.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1.TabIndex = 236
        Me.lblAQ1.Text = "AQ1"
        Me.lblAQ1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'cmdAQ5
        '
        Me.cmdAQ5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ5.Location = New System.Drawing.Point(417, 29)
        Me.cmdAQ5.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ5.Name = "QueryButton5"
        Me.cmdAQ5.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ5.TabIndex = 111
        Me.cmdAQ5.Text = ".."
        Me.cmdAQ5.UseVisualStyleBackColor = True
        '
        'cmdAQ4
        '
        Me.cmdAQ4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ4.Location = New System.Drawing.Point(276, 29)
        Me.cmdAQ4.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ4.Name = "QueryButton4"
        Me.cmdAQ4.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ4.TabIndex = 109
        Me.cmdAQ4.Text = ".."
        Me.cmdAQ4.UseVisualStyleBackColor = True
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
        'cmdAQ3
        '
        Me.cmdAQ3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ3.Location = New System.Drawing.Point(135, 29)
        Me.cmdAQ3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ3.Name = "QueryButton3"
        Me.cmdAQ3.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ3.TabIndex = 107
        Me.cmdAQ3.Text = ".."
        Me.cmdAQ3.UseVisualStyleBackColor = True
        '
        'cmdAQ2
        '
        Me.cmdAQ2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ2.Location = New System.Drawing.Point(417, 7)
        Me.cmdAQ2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ2.Name = "QueryButton2"
        Me.cmdAQ2.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ2.TabIndex = 105
        Me.cmdAQ2.Text = ".."
        Me.cmdAQ2.UseVisualStyleBackColor = True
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
        'lblAQ0
        '
        Me.lblAQ0.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0.Location = New System.Drawing.Point(50, 10)
        Me.lblAQ0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0.Name = "QueryLabel0"
        Me.lblAQ0.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0.TabIndex = 223
        Me.lblAQ0.Text = "AQ0"
        Me.lblAQ0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdAQ1
        '
        Me.cmdAQ1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1.Location = New System.Drawing.Point(276, 7)
        Me.cmdAQ1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1.Name = "QueryButton1"
        Me.cmdAQ1.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1.TabIndex = 103
        Me.cmdAQ1.Text = ".."
        Me.cmdAQ1.UseVisualStyleBackColor = True
        '
        'cmdAQ0
        '
        Me.cmdAQ0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0.Location = New System.Drawing.Point(135, 7)
        Me.cmdAQ0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0.Name = "QueryButton0"
        Me.cmdAQ0.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0.TabIndex = 101
        Me.cmdAQ0.Text = ".."
        Me.cmdAQ0.UseVisualStyleBackColor = True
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
        Me.TabPA.Controls.Add(Me.lblAQ4PA)
        Me.TabPA.Controls.Add(Me.lblAQ5PA)
        Me.TabPA.Controls.Add(Me.lblAQ2PA)
        Me.TabPA.Controls.Add(Me.lblAQ3PA)
        Me.TabPA.Controls.Add(Me.lblAQ0PA)
        Me.TabPA.Controls.Add(Me.lblAQ1PA)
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
        'lblAQ4PA
        '
        Me.lblAQ4PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PA.Location = New System.Drawing.Point(191, 32)
        Me.lblAQ4PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PA.Name = "PreviewLabel4"
        Me.lblAQ4PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PA.TabIndex = 251
        Me.lblAQ4PA.Text = "AQ4"
        Me.lblAQ4PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PA
        '
        Me.lblAQ5PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PA.Location = New System.Drawing.Point(332, 32)
        Me.lblAQ5PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PA.Name = "PreviewLabel5"
        Me.lblAQ5PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PA.TabIndex = 250
        Me.lblAQ5PA.Text = "AQ5"
        Me.lblAQ5PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PA
        '
        Me.lblAQ2PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PA.Location = New System.Drawing.Point(332, 10)
        Me.lblAQ2PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PA.Name = "PreviewLabel2"
        Me.lblAQ2PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PA.TabIndex = 249
        Me.lblAQ2PA.Text = "AQ2"
        Me.lblAQ2PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PA
        '
        Me.lblAQ3PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PA.Location = New System.Drawing.Point(50, 32)
        Me.lblAQ3PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PA.Name = "PreviewLabel3"
        Me.lblAQ3PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PA.TabIndex = 248
        Me.lblAQ3PA.Text = "AQ3"
        Me.lblAQ3PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PA
        '
        Me.lblAQ0PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PA.Location = New System.Drawing.Point(50, 10)
        Me.lblAQ0PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PA.Name = "PreviewLabel0"
        Me.lblAQ0PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PA.TabIndex = 247
        Me.lblAQ0PA.Text = "AQ0"
        Me.lblAQ0PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PA
        '
        Me.lblAQ1PA.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PA.Location = New System.Drawing.Point(191, 10)
        Me.lblAQ1PA.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PA.Name = "PreviewLabel1"
        Me.lblAQ1PA.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PA.TabIndex = 246
        Me.lblAQ1PA.Text = "AQ1"
        Me.lblAQ1PA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPF
        '
        Me.TabPF.BackColor = System.Drawing.SystemColors.Control
        Me.TabPF.Controls.Add(Me.cmdAQ5PF)
        Me.TabPF.Controls.Add(Me.cmdAQ4PF)
        Me.TabPF.Controls.Add(Me.cmdAQ3PF)
        Me.TabPF.Controls.Add(Me.cmdAQ2PF)
        Me.TabPF.Controls.Add(Me.cmdAQ1PF)
        Me.TabPF.Controls.Add(Me.cmdAQ0PF)
        Me.TabPF.Controls.Add(Me.txtAQ5PF)
        Me.TabPF.Controls.Add(Me.txtAQ4PF)
        Me.TabPF.Controls.Add(Me.txtAQ3PF)
        Me.TabPF.Controls.Add(Me.txtAQ2PF)
        Me.TabPF.Controls.Add(Me.txtAQ1PF)
        Me.TabPF.Controls.Add(Me.txtAQ0PF)
        Me.TabPF.Controls.Add(Me.lblAQ4PF)
        Me.TabPF.Controls.Add(Me.lblAQ5PF)
        Me.TabPF.Controls.Add(Me.lblAQ2PF)
        Me.TabPF.Controls.Add(Me.lblAQ3PF)
        Me.TabPF.Controls.Add(Me.lblAQ0PF)
        Me.TabPF.Controls.Add(Me.lblAQ1PF)
        Me.TabPF.Location = New System.Drawing.Point(4, 22)
        Me.TabPF.Name = "TabPF"
        Me.TabPF.Size = New System.Drawing.Size(698, 58)
        Me.TabPF.TabIndex = 5
        Me.TabPF.Text = "PWM Frequency"
        '
        'cmdAQ5PF
        '
        Me.cmdAQ5PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ5PF.Location = New System.Drawing.Point(417, 29)
        Me.cmdAQ5PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ5PF.Name = "FilterButton5"
        Me.cmdAQ5PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ5PF.TabIndex = 111
        Me.cmdAQ5PF.Text = ".."
        Me.cmdAQ5PF.UseVisualStyleBackColor = True
        '
        'cmdAQ4PF
        '
        Me.cmdAQ4PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ4PF.Location = New System.Drawing.Point(276, 29)
        Me.cmdAQ4PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ4PF.Name = "FilterButton4"
        Me.cmdAQ4PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ4PF.TabIndex = 109
        Me.cmdAQ4PF.Text = ".."
        Me.cmdAQ4PF.UseVisualStyleBackColor = True
        '
        'cmdAQ3PF
        '
        Me.cmdAQ3PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ3PF.Location = New System.Drawing.Point(135, 29)
        Me.cmdAQ3PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ3PF.Name = "FilterButton3"
        Me.cmdAQ3PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ3PF.TabIndex = 107
        Me.cmdAQ3PF.Text = ".."
        Me.cmdAQ3PF.UseVisualStyleBackColor = True
        '
        'cmdAQ2PF
        '
        Me.cmdAQ2PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ2PF.Location = New System.Drawing.Point(417, 7)
        Me.cmdAQ2PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ2PF.Name = "FilterButton2"
        Me.cmdAQ2PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ2PF.TabIndex = 105
        Me.cmdAQ2PF.Text = ".."
        Me.cmdAQ2PF.UseVisualStyleBackColor = True
        '
        'cmdAQ1PF
        '
        Me.cmdAQ1PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ1PF.Location = New System.Drawing.Point(276, 7)
        Me.cmdAQ1PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ1PF.Name = "FilterButton1"
        Me.cmdAQ1PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ1PF.TabIndex = 103
        Me.cmdAQ1PF.Text = ".."
        Me.cmdAQ1PF.UseVisualStyleBackColor = True
        '
        'cmdAQ0PF
        '
        Me.cmdAQ0PF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAQ0PF.Location = New System.Drawing.Point(135, 7)
        Me.cmdAQ0PF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAQ0PF.Name = "FilterButton0"
        Me.cmdAQ0PF.Size = New System.Drawing.Size(21, 21)
        Me.cmdAQ0PF.TabIndex = 101
        Me.cmdAQ0PF.Text = ".."
        Me.cmdAQ0PF.UseVisualStyleBackColor = True
        '
        'lblAQ4PF
        '
        Me.lblAQ4PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ4PF.Location = New System.Drawing.Point(191, 32)
        Me.lblAQ4PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ4PF.Name = "FilterLabel4"
        Me.lblAQ4PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ4PF.TabIndex = 251
        Me.lblAQ4PF.Text = "AQ4"
        Me.lblAQ4PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ5PF
        '
        Me.lblAQ5PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ5PF.Location = New System.Drawing.Point(332, 32)
        Me.lblAQ5PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ5PF.Name = "FilterLabel5"
        Me.lblAQ5PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ5PF.TabIndex = 250
        Me.lblAQ5PF.Text = "AQ5"
        Me.lblAQ5PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ2PF
        '
        Me.lblAQ2PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ2PF.Location = New System.Drawing.Point(332, 10)
        Me.lblAQ2PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ2PF.Name = "FilterLabel2"
        Me.lblAQ2PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ2PF.TabIndex = 249
        Me.lblAQ2PF.Text = "AQ2"
        Me.lblAQ2PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ3PF
        '
        Me.lblAQ3PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ3PF.Location = New System.Drawing.Point(50, 32)
        Me.lblAQ3PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ3PF.Name = "FilterLabel3"
        Me.lblAQ3PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ3PF.TabIndex = 248
        Me.lblAQ3PF.Text = "AQ3"
        Me.lblAQ3PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ0PF
        '
        Me.lblAQ0PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ0PF.Location = New System.Drawing.Point(50, 10)
        Me.lblAQ0PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ0PF.Name = "FilterLabel0"
        Me.lblAQ0PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ0PF.TabIndex = 247
        Me.lblAQ0PF.Text = "AQ0"
        Me.lblAQ0PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAQ1PF
        '
        Me.lblAQ1PF.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lblAQ1PF.Location = New System.Drawing.Point(191, 10)
        Me.lblAQ1PF.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAQ1PF.Name = "FilterLabel1"
        Me.lblAQ1PF.Size = New System.Drawing.Size(29, 14)
        Me.lblAQ1PF.TabIndex = 246
        Me.lblAQ1PF.Text = "AQ1"
        Me.lblAQ1PF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
