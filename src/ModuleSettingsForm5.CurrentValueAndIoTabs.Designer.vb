Partial Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModuleSettingsForm5))
        Me.txtCounter6.Location = New System.Drawing.Point(77, 34)
        Me.txtCounter6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter6.MaxLength = 5
        Me.txtCounter6.Name = "txtCounter6"
        Me.txtCounter6.ReadOnly = True
        Me.txtCounter6.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter6.TabIndex = 154
        Me.txtCounter6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter7
        '
        Me.txtCounter7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter7.Location = New System.Drawing.Point(28, 34)
        Me.txtCounter7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter7.MaxLength = 5
        Me.txtCounter7.Name = "txtCounter7"
        Me.txtCounter7.ReadOnly = True
        Me.txtCounter7.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter7.TabIndex = 153
        Me.txtCounter7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCounter3
        '
        Me.lblCounter3.AutoSize = True
        Me.lblCounter3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter3.Location = New System.Drawing.Point(233, 18)
        Me.lblCounter3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter3.Name = "lblCounter3"
        Me.lblCounter3.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter3.TabIndex = 152
        Me.lblCounter3.Text = "C(3)"
        '
        'lblCounter2
        '
        Me.lblCounter2.AutoSize = True
        Me.lblCounter2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter2.Location = New System.Drawing.Point(281, 18)
        Me.lblCounter2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter2.Name = "lblCounter2"
        Me.lblCounter2.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter2.TabIndex = 151
        Me.lblCounter2.Text = "C(2)"
        '
        'lblCounter1
        '
        Me.lblCounter1.AutoSize = True
        Me.lblCounter1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter1.Location = New System.Drawing.Point(330, 18)
        Me.lblCounter1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter1.Name = "lblCounter1"
        Me.lblCounter1.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter1.TabIndex = 150
        Me.lblCounter1.Text = "C(1)"
        '
        'txtCounter0
        '
        Me.txtCounter0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter0.Location = New System.Drawing.Point(371, 34)
        Me.txtCounter0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter0.MaxLength = 5
        Me.txtCounter0.Name = "txtCounter0"
        Me.txtCounter0.ReadOnly = True
        Me.txtCounter0.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter0.TabIndex = 149
        Me.txtCounter0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter1
        '
        Me.txtCounter1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter1.Location = New System.Drawing.Point(322, 34)
        Me.txtCounter1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter1.MaxLength = 5
        Me.txtCounter1.Name = "txtCounter1"
        Me.txtCounter1.ReadOnly = True
        Me.txtCounter1.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter1.TabIndex = 148
        Me.txtCounter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter2
        '
        Me.txtCounter2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter2.Location = New System.Drawing.Point(273, 34)
        Me.txtCounter2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter2.MaxLength = 5
        Me.txtCounter2.Name = "txtCounter2"
        Me.txtCounter2.ReadOnly = True
        Me.txtCounter2.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter2.TabIndex = 147
        Me.txtCounter2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter3
        '
        Me.txtCounter3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter3.Location = New System.Drawing.Point(223, 34)
        Me.txtCounter3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter3.MaxLength = 5
        Me.txtCounter3.Name = "txtCounter3"
        Me.txtCounter3.ReadOnly = True
        Me.txtCounter3.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter3.TabIndex = 146
        Me.txtCounter3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCounter0
        '
        Me.lblCounter0.AutoSize = True
        Me.lblCounter0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter0.Location = New System.Drawing.Point(379, 18)
        Me.lblCounter0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter0.Name = "lblCounter0"
        Me.lblCounter0.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter0.TabIndex = 145
        Me.lblCounter0.Text = "C(0)"
        '
        'Tab5
        '
        Me.Tab5.BackColor = System.Drawing.SystemColors.Control
        Me.Tab5.Controls.Add(Me.lblTimer15)
        Me.Tab5.Controls.Add(Me.lblTimer14)
        Me.Tab5.Controls.Add(Me.lblTimer13)
        Me.Tab5.Controls.Add(Me.lblTimer11)
        Me.Tab5.Controls.Add(Me.lblTimer12)
        Me.Tab5.Controls.Add(Me.lblTimer10)
        Me.Tab5.Controls.Add(Me.lblTimer9)
        Me.Tab5.Controls.Add(Me.txtTimer8)
        Me.Tab5.Controls.Add(Me.txtTimer9)
        Me.Tab5.Controls.Add(Me.txtTimer10)
        Me.Tab5.Controls.Add(Me.txtTimer11)
        Me.Tab5.Controls.Add(Me.txtTimer12)
        Me.Tab5.Controls.Add(Me.txtTimer13)
        Me.Tab5.Controls.Add(Me.txtTimer14)
        Me.Tab5.Controls.Add(Me.txtTimer15)
        Me.Tab5.Controls.Add(Me.lblTimer8)
        Me.Tab5.Controls.Add(Me.lblTimer7)
        Me.Tab5.Controls.Add(Me.lblTimer6)
        Me.Tab5.Controls.Add(Me.lblTimer5)
        Me.Tab5.Controls.Add(Me.lblTimer3)
        Me.Tab5.Controls.Add(Me.lblTimer4)
        Me.Tab5.Controls.Add(Me.lblTimer2)
        Me.Tab5.Controls.Add(Me.lblTimer1)
        Me.Tab5.Controls.Add(Me.txtTimer0)
        Me.Tab5.Controls.Add(Me.txtTimer1)
        Me.Tab5.Controls.Add(Me.txtTimer2)
        Me.Tab5.Controls.Add(Me.txtTimer3)
        Me.Tab5.Controls.Add(Me.txtTimer4)
        Me.Tab5.Controls.Add(Me.txtTimer5)
        Me.Tab5.Controls.Add(Me.txtTimer6)
        Me.Tab5.Controls.Add(Me.txtTimer7)
        Me.Tab5.Controls.Add(Me.lblTimer0)
        Me.Tab5.Location = New System.Drawing.Point(4, 23)
        Me.Tab5.Name = "Tab5"
        Me.Tab5.Size = New System.Drawing.Size(690, 119)
        Me.Tab5.TabIndex = 4
        Me.Tab5.Text = "Timer Current Value"
        '
        'lblTimer15
        '
        Me.lblTimer15.AutoSize = True
        Me.lblTimer15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer15.Location = New System.Drawing.Point(33, 61)
        Me.lblTimer15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer15.Name = "lblTimer15"
        Me.lblTimer15.Size = New System.Drawing.Size(33, 14)
        Me.lblTimer15.TabIndex = 175
        Me.lblTimer15.Text = "T(15)"
        '
        'lblTimer14
        '
        Me.lblTimer14.AutoSize = True
        Me.lblTimer14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer14.Location = New System.Drawing.Point(83, 61)
        Me.lblTimer14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer14.Name = "lblTimer14"
        Me.lblTimer14.Size = New System.Drawing.Size(33, 14)
        Me.lblTimer14.TabIndex = 174
        Me.lblTimer14.Text = "T(14)"
        '
        'lblTimer13
        '
        Me.lblTimer13.AutoSize = True
        Me.lblTimer13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer13.Location = New System.Drawing.Point(132, 61)
        Me.lblTimer13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer13.Name = "lblTimer13"
        Me.lblTimer13.Size = New System.Drawing.Size(33, 14)
        Me.lblTimer13.TabIndex = 173
        Me.lblTimer13.Text = "T(13)"
        '
        'lblTimer11
        '
        Me.lblTimer11.AutoSize = True
        Me.lblTimer11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer11.Location = New System.Drawing.Point(230, 61)
        Me.lblTimer11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer11.Name = "lblTimer11"
        Me.lblTimer11.Size = New System.Drawing.Size(32, 14)
        Me.lblTimer11.TabIndex = 172
        Me.lblTimer11.Text = "T(11)"
        '
        'lblTimer12
        '
        Me.lblTimer12.AutoSize = True
        Me.lblTimer12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer12.Location = New System.Drawing.Point(181, 61)
        Me.lblTimer12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer12.Name = "lblTimer12"
        Me.lblTimer12.Size = New System.Drawing.Size(33, 14)
        Me.lblTimer12.TabIndex = 171
        Me.lblTimer12.Text = "T(12)"
        '
        'lblTimer10
        '
        Me.lblTimer10.AutoSize = True
        Me.lblTimer10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer10.Location = New System.Drawing.Point(279, 61)
        Me.lblTimer10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer10.Name = "lblTimer10"
        Me.lblTimer10.Size = New System.Drawing.Size(33, 14)
        Me.lblTimer10.TabIndex = 170
        Me.lblTimer10.Text = "T(10)"
        '
        'lblTimer9
        '
        Me.lblTimer9.AutoSize = True
        Me.lblTimer9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer9.Location = New System.Drawing.Point(331, 61)
        Me.lblTimer9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer9.Name = "lblTimer9"
        Me.lblTimer9.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer9.TabIndex = 169
        Me.lblTimer9.Text = "T(9)"
        '
        'txtTimer8
        '
        Me.txtTimer8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer8.Location = New System.Drawing.Point(371, 76)
        Me.txtTimer8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer8.MaxLength = 5
        Me.txtTimer8.Name = "txtTimer8"
        Me.txtTimer8.ReadOnly = True
        Me.txtTimer8.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer8.TabIndex = 168
        Me.txtTimer8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer9
        '
        Me.txtTimer9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer9.Location = New System.Drawing.Point(322, 76)
        Me.txtTimer9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer9.MaxLength = 5
        Me.txtTimer9.Name = "txtTimer9"
        Me.txtTimer9.ReadOnly = True
        Me.txtTimer9.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer9.TabIndex = 167
        Me.txtTimer9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer10
        '
        Me.txtTimer10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer10.Location = New System.Drawing.Point(273, 76)
        Me.txtTimer10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer10.MaxLength = 5
        Me.txtTimer10.Name = "txtTimer10"
        Me.txtTimer10.ReadOnly = True
        Me.txtTimer10.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer10.TabIndex = 166
        Me.txtTimer10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer11
        '
        Me.txtTimer11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer11.Location = New System.Drawing.Point(223, 76)
        Me.txtTimer11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer11.MaxLength = 5
        Me.txtTimer11.Name = "txtTimer11"
        Me.txtTimer11.ReadOnly = True
        Me.txtTimer11.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer11.TabIndex = 165
        Me.txtTimer11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer12
        '
        Me.txtTimer12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer12.Location = New System.Drawing.Point(175, 76)
        Me.txtTimer12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer12.MaxLength = 5
        Me.txtTimer12.Name = "txtTimer12"
        Me.txtTimer12.ReadOnly = True
        Me.txtTimer12.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer12.TabIndex = 164
        Me.txtTimer12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer13
        '
        Me.txtTimer13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer13.Location = New System.Drawing.Point(126, 76)
        Me.txtTimer13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer13.MaxLength = 5
        Me.txtTimer13.Name = "txtTimer13"
        Me.txtTimer13.ReadOnly = True
        Me.txtTimer13.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer13.TabIndex = 163
        Me.txtTimer13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer14
        '
        Me.txtTimer14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer14.Location = New System.Drawing.Point(77, 76)
        Me.txtTimer14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer14.MaxLength = 5
        Me.txtTimer14.Name = "txtTimer14"
        Me.txtTimer14.ReadOnly = True
        Me.txtTimer14.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer14.TabIndex = 162
        Me.txtTimer14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer15
        '
        Me.txtTimer15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer15.Location = New System.Drawing.Point(28, 76)
        Me.txtTimer15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer15.MaxLength = 5
        Me.txtTimer15.Name = "txtTimer15"
        Me.txtTimer15.ReadOnly = True
        Me.txtTimer15.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer15.TabIndex = 161
        Me.txtTimer15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimer8
        '
        Me.lblTimer8.AutoSize = True
        Me.lblTimer8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer8.Location = New System.Drawing.Point(379, 61)
        Me.lblTimer8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer8.Name = "lblTimer8"
        Me.lblTimer8.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer8.TabIndex = 160
        Me.lblTimer8.Text = "T(8)"
        '
        'lblTimer7
        '
        Me.lblTimer7.AutoSize = True
        Me.lblTimer7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer7.Location = New System.Drawing.Point(36, 18)
        Me.lblTimer7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer7.Name = "lblTimer7"
        Me.lblTimer7.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer7.TabIndex = 159
        Me.lblTimer7.Text = "T(7)"
        '
        'lblTimer6
        '
        Me.lblTimer6.AutoSize = True
        Me.lblTimer6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer6.Location = New System.Drawing.Point(86, 18)
        Me.lblTimer6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer6.Name = "lblTimer6"
        Me.lblTimer6.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer6.TabIndex = 158
        Me.lblTimer6.Text = "T(6)"
        '
        'lblTimer5
        '
        Me.lblTimer5.AutoSize = True
        Me.lblTimer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer5.Location = New System.Drawing.Point(134, 18)
        Me.lblTimer5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer5.Name = "lblTimer5"
        Me.lblTimer5.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer5.TabIndex = 157
        Me.lblTimer5.Text = "T(5)"
        '
        'lblTimer3
        '
        Me.lblTimer3.AutoSize = True
        Me.lblTimer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer3.Location = New System.Drawing.Point(233, 18)
        Me.lblTimer3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer3.Name = "lblTimer3"
        Me.lblTimer3.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer3.TabIndex = 156
        Me.lblTimer3.Text = "T(3)"
        '
        'lblTimer4
        '
        Me.lblTimer4.AutoSize = True
        Me.lblTimer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer4.Location = New System.Drawing.Point(184, 18)
        Me.lblTimer4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer4.Name = "lblTimer4"
        Me.lblTimer4.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer4.TabIndex = 155
        Me.lblTimer4.Text = "T(4)"
        '
        'lblTimer2
        '
        Me.lblTimer2.AutoSize = True
        Me.lblTimer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer2.Location = New System.Drawing.Point(281, 18)
        Me.lblTimer2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer2.Name = "lblTimer2"
        Me.lblTimer2.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer2.TabIndex = 154
        Me.lblTimer2.Text = "T(2)"
        '
        'lblTimer1
        '
        Me.lblTimer1.AutoSize = True
        Me.lblTimer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer1.Location = New System.Drawing.Point(330, 18)
        Me.lblTimer1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer1.Name = "lblTimer1"
        Me.lblTimer1.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer1.TabIndex = 153
        Me.lblTimer1.Text = "T(1)"
        '
        'txtTimer0
        '
        Me.txtTimer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer0.Location = New System.Drawing.Point(371, 34)
        Me.txtTimer0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer0.MaxLength = 5
        Me.txtTimer0.Name = "txtTimer0"
        Me.txtTimer0.ReadOnly = True
        Me.txtTimer0.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer0.TabIndex = 152
        Me.txtTimer0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer1
        '
        Me.txtTimer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer1.Location = New System.Drawing.Point(322, 34)
        Me.txtTimer1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer1.MaxLength = 5
        Me.txtTimer1.Name = "txtTimer1"
        Me.txtTimer1.ReadOnly = True
        Me.txtTimer1.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer1.TabIndex = 151
        Me.txtTimer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer2
        '
        Me.txtTimer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer2.Location = New System.Drawing.Point(273, 34)
        Me.txtTimer2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer2.MaxLength = 5
        Me.txtTimer2.Name = "txtTimer2"
        Me.txtTimer2.ReadOnly = True
        Me.txtTimer2.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer2.TabIndex = 150
        Me.txtTimer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer3
        '
        Me.txtTimer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer3.Location = New System.Drawing.Point(223, 34)
        Me.txtTimer3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer3.MaxLength = 5
        Me.txtTimer3.Name = "txtTimer3"
        Me.txtTimer3.ReadOnly = True
        Me.txtTimer3.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer3.TabIndex = 149
        Me.txtTimer3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer4
        '
        Me.txtTimer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer4.Location = New System.Drawing.Point(175, 34)
        Me.txtTimer4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer4.MaxLength = 5
        Me.txtTimer4.Name = "txtTimer4"
        Me.txtTimer4.ReadOnly = True
        Me.txtTimer4.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer4.TabIndex = 148
        Me.txtTimer4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer5
        '
        Me.txtTimer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer5.Location = New System.Drawing.Point(126, 34)
        Me.txtTimer5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer5.MaxLength = 5
        Me.txtTimer5.Name = "txtTimer5"
        Me.txtTimer5.ReadOnly = True
        Me.txtTimer5.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer5.TabIndex = 147
        Me.txtTimer5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer6
        '
        Me.txtTimer6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer6.Location = New System.Drawing.Point(77, 34)
        Me.txtTimer6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer6.MaxLength = 5
        Me.txtTimer6.Name = "txtTimer6"
        Me.txtTimer6.ReadOnly = True
        Me.txtTimer6.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer6.TabIndex = 146
        Me.txtTimer6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTimer7
        '
        Me.txtTimer7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimer7.Location = New System.Drawing.Point(28, 34)
        Me.txtTimer7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimer7.MaxLength = 5
        Me.txtTimer7.Name = "txtTimer7"
        Me.txtTimer7.ReadOnly = True
        Me.txtTimer7.Size = New System.Drawing.Size(45, 20)
        Me.txtTimer7.TabIndex = 145
        Me.txtTimer7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTimer0
        '
        Me.lblTimer0.AutoSize = True
        Me.lblTimer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimer0.Location = New System.Drawing.Point(379, 18)
        Me.lblTimer0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimer0.Name = "lblTimer0"
        Me.lblTimer0.Size = New System.Drawing.Size(27, 14)
        Me.lblTimer0.TabIndex = 144
        Me.lblTimer0.Text = "T(0)"
        '
        'Tab6
        '
        Me.Tab6.BackColor = System.Drawing.SystemColors.Control
        Me.Tab6.Controls.Add(Me.lblRFSettings)
        Me.Tab6.Controls.Add(Me.cmdRFSettings)
        Me.Tab6.Controls.Add(Me.cboStopControl)
        Me.Tab6.Controls.Add(Me.lblStopControl)
        Me.Tab6.Controls.Add(Me.cmdUpdateControl)
        Me.Tab6.Controls.Add(Me.cmdRestoreControl)
        Me.Tab6.Location = New System.Drawing.Point(4, 23)
        Me.Tab6.Name = "Tab6"
        Me.Tab6.Size = New System.Drawing.Size(690, 119)
        Me.Tab6.TabIndex = 5
        Me.Tab6.Text = "Logical Program"
        '
        'lblRFSettings
        '
        Me.lblRFSettings.AutoSize = True
        Me.lblRFSettings.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFSettings.ForeColor = System.Drawing.Color.Black
        Me.lblRFSettings.Location = New System.Drawing.Point(428, 30)
        Me.lblRFSettings.Name = "lblRFSettings"
        Me.lblRFSettings.Size = New System.Drawing.Size(117, 15)
        Me.lblRFSettings.TabIndex = 216
        Me.lblRFSettings.Text = "Logic Gate Diagram"
        Me.lblRFSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRFSettings
        '
        Me.cmdRFSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRFSettings.Image = CType(resources.GetObject("cmdRFSettings.Image"), System.Drawing.Image)
        Me.cmdRFSettings.Location = New System.Drawing.Point(428, 50)
        Me.cmdRFSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRFSettings.Name = "cmdRFSettings"
        Me.cmdRFSettings.Size = New System.Drawing.Size(31, 31)
        Me.cmdRFSettings.TabIndex = 215
        Me.ToolTip1.SetToolTip(Me.cmdRFSettings, "Logic gate diagram")
        Me.cmdRFSettings.UseVisualStyleBackColor = True
        '
        'cboStopControl
        '
        Me.cboStopControl.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.cboStopControl.FormattingEnabled = True
        Me.cboStopControl.Items.AddRange(New Object() {"non-Stop", "Stop"})
        Me.cboStopControl.Location = New System.Drawing.Point(137, 50)
        Me.cboStopControl.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopControl.Name = "cboStopControl"
        Me.cboStopControl.Size = New System.Drawing.Size(114, 22)
        Me.cboStopControl.TabIndex = 214
        '
        'lblStopControl
        '
        Me.lblStopControl.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblStopControl.Location = New System.Drawing.Point(137, 30)
        Me.lblStopControl.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopControl.Name = "lblStopControl"
        Me.lblStopControl.Size = New System.Drawing.Size(96, 15)
        Me.lblStopControl.TabIndex = 213
        Me.lblStopControl.Text = "Stop Control"
        Me.lblStopControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdUpdateControl
        '
        Me.cmdUpdateControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateControl.Location = New System.Drawing.Point(280, 62)
        Me.cmdUpdateControl.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateControl.Name = "cmdUpdateControl"
        Me.cmdUpdateControl.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateControl.TabIndex = 212
        Me.cmdUpdateControl.Text = "Update"
        Me.cmdUpdateControl.UseVisualStyleBackColor = True
        '
        'cmdRestoreControl
        '
        Me.cmdRestoreControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreControl.Location = New System.Drawing.Point(280, 28)
        Me.cmdRestoreControl.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreControl.Name = "cmdRestoreControl"
        Me.cmdRestoreControl.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreControl.TabIndex = 211
        Me.cmdRestoreControl.Text = "Restore"
        Me.cmdRestoreControl.UseVisualStyleBackColor = True
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(720, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.lblDI6)
        Me.grpDI.Controls.Add(Me.lblDI7)
        Me.grpDI.Controls.Add(Me.picDI6)
        Me.grpDI.Controls.Add(Me.picDI7)
        Me.grpDI.Controls.Add(Me.lblDI4)
        Me.grpDI.Controls.Add(Me.lblDI5)
        Me.grpDI.Controls.Add(Me.picDI4)
        Me.grpDI.Controls.Add(Me.picDI5)
        Me.grpDI.Controls.Add(Me.lblDI2)
        Me.grpDI.Controls.Add(Me.lblDI3)
        Me.grpDI.Controls.Add(Me.picDI2)
        Me.grpDI.Controls.Add(Me.picDI3)
        Me.grpDI.Controls.Add(Me.lblDI0)
        Me.grpDI.Controls.Add(Me.lblDI1)
        Me.grpDI.Controls.Add(Me.picDI0)
        Me.grpDI.Controls.Add(Me.picDI1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.lblHexDI)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 374)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(510, 65)
        Me.grpDI.TabIndex = 28
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'lblDI6
        '
        Me.lblDI6.AutoSize = True
        Me.lblDI6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI6.Location = New System.Drawing.Point(79, 40)
        Me.lblDI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI6.Name = "lblDI6"
        Me.lblDI6.Size = New System.Drawing.Size(23, 12)
        Me.lblDI6.TabIndex = 145
        Me.lblDI6.Text = "DI 6"
        '
        'lblDI7
        '
        Me.lblDI7.AutoSize = True
        Me.lblDI7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI7.Location = New System.Drawing.Point(40, 40)
        Me.lblDI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI7.Name = "lblDI7"
        Me.lblDI7.Size = New System.Drawing.Size(23, 12)
        Me.lblDI7.TabIndex = 144
        Me.lblDI7.Text = "DI 7"
        '
        'picDI6
        '
        Me.picDI6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.picDI6.Location = New System.Drawing.Point(72, 20)
        Me.picDI6.Name = "picDI6"
        Me.picDI6.Size = New System.Drawing.Size(38, 35)
        Me.picDI6.TabIndex = 143
        Me.picDI6.TabStop = False
        '
        'picDI7
        '
        Me.picDI7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.picDI7.Location = New System.Drawing.Point(33, 20)
        Me.picDI7.Name = "picDI7"
        Me.picDI7.Size = New System.Drawing.Size(38, 35)
        Me.picDI7.TabIndex = 142
        Me.picDI7.TabStop = False
        '
        'lblDI4
        '
        Me.lblDI4.AutoSize = True
        Me.lblDI4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI4.Location = New System.Drawing.Point(157, 40)
        Me.lblDI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI4.Name = "lblDI4"
        Me.lblDI4.Size = New System.Drawing.Size(23, 12)
        Me.lblDI4.TabIndex = 141
        Me.lblDI4.Text = "DI 4"
        '
        'lblDI5
        '
        Me.lblDI5.AutoSize = True
        Me.lblDI5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI5.Location = New System.Drawing.Point(118, 40)
        Me.lblDI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI5.Name = "lblDI5"
        Me.lblDI5.Size = New System.Drawing.Size(23, 12)
        Me.lblDI5.TabIndex = 140
        Me.lblDI5.Text = "DI 5"
        '
        'picDI4
        '
        Me.picDI4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.picDI4.Location = New System.Drawing.Point(150, 20)
        Me.picDI4.Name = "picDI4"
        Me.picDI4.Size = New System.Drawing.Size(38, 35)
        Me.picDI4.TabIndex = 139
        Me.picDI4.TabStop = False
        '
        'picDI5
        '
        Me.picDI5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.picDI5.Location = New System.Drawing.Point(111, 20)
        Me.picDI5.Name = "picDI5"
        Me.picDI5.Size = New System.Drawing.Size(38, 35)
        Me.picDI5.TabIndex = 138
        Me.picDI5.TabStop = False
        '
        'lblDI2
        '
        Me.lblDI2.AutoSize = True
        Me.lblDI2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI2.Location = New System.Drawing.Point(235, 40)
        Me.lblDI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI2.Name = "lblDI2"
        Me.lblDI2.Size = New System.Drawing.Size(23, 12)
        Me.lblDI2.TabIndex = 137
        Me.lblDI2.Text = "DI 2"
        '
        'lblDI3
        '
        Me.lblDI3.AutoSize = True
        Me.lblDI3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI3.Location = New System.Drawing.Point(196, 40)
        Me.lblDI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI3.Name = "lblDI3"
        Me.lblDI3.Size = New System.Drawing.Size(23, 12)
        Me.lblDI3.TabIndex = 136
        Me.lblDI3.Text = "DI 3"
        '
        'picDI2
        '
        Me.picDI2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.picDI2.Location = New System.Drawing.Point(228, 20)
        Me.picDI2.Name = "picDI2"
        Me.picDI2.Size = New System.Drawing.Size(38, 35)
        Me.picDI2.TabIndex = 135
        Me.picDI2.TabStop = False
        '
        'picDI3
        '
        Me.picDI3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.picDI3.Location = New System.Drawing.Point(189, 20)
        Me.picDI3.Name = "picDI3"
        Me.picDI3.Size = New System.Drawing.Size(38, 35)
        Me.picDI3.TabIndex = 134
        Me.picDI3.TabStop = False
        '
        'lblDI0
        '
        Me.lblDI0.AutoSize = True
        Me.lblDI0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI0.Location = New System.Drawing.Point(313, 40)
        Me.lblDI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI0.Name = "lblDI0"
        Me.lblDI0.Size = New System.Drawing.Size(23, 12)
        Me.lblDI0.TabIndex = 133
        Me.lblDI0.Text = "DI 0"
        '
        'lblDI1
        '
        Me.lblDI1.AutoSize = True
        Me.lblDI1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI1.Location = New System.Drawing.Point(274, 40)
        Me.lblDI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI1.Name = "lblDI1"
        Me.lblDI1.Size = New System.Drawing.Size(23, 12)
        Me.lblDI1.TabIndex = 132
        Me.lblDI1.Text = "DI 1"
        '
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(306, 20)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 131
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(267, 20)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 130
        Me.picDI1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(371, 34)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(100, 21)
        Me.txtDI.TabIndex = 49
        '
        'lblHexDI
        '
        Me.lblHexDI.AutoSize = True
        Me.lblHexDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDI.Location = New System.Drawing.Point(368, 16)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(104, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "Digital Input (Hex)"
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.lblHexDO)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 305)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(510, 65)
        Me.grpDO.TabIndex = 26
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(371, 34)
        Me.txtDO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDO.Name = "txtDO"
        Me.txtDO.ReadOnly = True
        Me.txtDO.Size = New System.Drawing.Size(100, 21)
        Me.txtDO.TabIndex = 49
        '
        'lblHexDO
        '
        Me.lblHexDO.AutoSize = True
        Me.lblHexDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDO.Location = New System.Drawing.Point(368, 16)
        Me.lblHexDO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDO.Name = "lblHexDO"
        Me.lblHexDO.Size = New System.Drawing.Size(113, 15)
        Me.lblHexDO.TabIndex = 48
        Me.lblHexDO.Text = "Digital Output (Hex)"
        '
        'cmdDO0
        '
        Me.cmdDO0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO0.Image = CType(resources.GetObject("cmdDO0.Image"), System.Drawing.Image)
        Me.cmdDO0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO0.Location = New System.Drawing.Point(305, 19)
        Me.cmdDO0.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO0.Name = "cmdDO0"
        Me.cmdDO0.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO0.TabIndex = 39
        Me.cmdDO0.Text = "DO 0"
        Me.cmdDO0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO0.UseVisualStyleBackColor = True
        '
        'cmdDO1
        '
        Me.cmdDO1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO1.Image = CType(resources.GetObject("cmdDO1.Image"), System.Drawing.Image)
        Me.cmdDO1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO1.Location = New System.Drawing.Point(266, 19)
        Me.cmdDO1.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO1.Name = "cmdDO1"
        Me.cmdDO1.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO1.TabIndex = 38
        Me.cmdDO1.Text = "DO 1"
        Me.cmdDO1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO1.UseVisualStyleBackColor = True
        '
        'cmdDO2
        '
        Me.cmdDO2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO2.Image = CType(resources.GetObject("cmdDO2.Image"), System.Drawing.Image)
        Me.cmdDO2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO2.Location = New System.Drawing.Point(227, 19)
        Me.cmdDO2.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO2.Name = "cmdDO2"
        Me.cmdDO2.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO2.TabIndex = 37
        Me.cmdDO2.Text = "DO 2"
        Me.cmdDO2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO2.UseVisualStyleBackColor = True
        '
        'cmdDO3
        '
        Me.cmdDO3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO3.Image = CType(resources.GetObject("cmdDO3.Image"), System.Drawing.Image)
        Me.cmdDO3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO3.Location = New System.Drawing.Point(188, 19)
        Me.cmdDO3.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO3.Name = "cmdDO3"
        Me.cmdDO3.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO3.TabIndex = 36
        Me.cmdDO3.Text = "DO 3"
        Me.cmdDO3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO3.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabMapping)
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Controls.Add(Me.TabPODO)
        Me.SSTabModule.Controls.Add(Me.TabRemarks)
        Me.SSTabModule.Controls.Add(Me.TabVerification)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 25
        '
        'TabMapping
        '
        Me.TabMapping.BackColor = System.Drawing.Color.Transparent
        Me.TabMapping.Controls.Add(Me.GridMapping)
        Me.TabMapping.ForeColor = System.Drawing.Color.Black
        Me.TabMapping.Location = New System.Drawing.Point(4, 23)
        Me.TabMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.TabMapping.Name = "TabMapping"
        Me.TabMapping.Size = New System.Drawing.Size(262, 263)
        Me.TabMapping.TabIndex = 2
        Me.TabMapping.Text = "Modbus Mapping"
        Me.TabMapping.UseVisualStyleBackColor = True
        '
        'GridMapping
        '
        Me.GridMapping.AllowUserToAddRows = False
        Me.GridMapping.AllowUserToDeleteRows = False
        Me.GridMapping.AllowUserToResizeColumns = False
        Me.GridMapping.AllowUserToResizeRows = False
        Me.GridMapping.BackgroundColor = System.Drawing.Color.White
        Me.GridMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMapping.GridColor = System.Drawing.Color.White
        Me.GridMapping.Location = New System.Drawing.Point(3, 4)
        Me.GridMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.GridMapping.MultiSelect = False
        Me.GridMapping.Name = "GridMapping"
        Me.GridMapping.ReadOnly = True
        Me.GridMapping.RowHeadersVisible = False
        Me.GridMapping.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridMapping.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridMapping.RowTemplate.Height = 20
        Me.GridMapping.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridMapping.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMapping.Size = New System.Drawing.Size(255, 255)
        Me.GridMapping.TabIndex = 0
        Me.GridMapping.TabStop = False
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.lblsec)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe0)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe1)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe2)
        Me.TabCFS.Controls.Add(Me.cmdCommFailSafe3)
    End Sub

End Class
