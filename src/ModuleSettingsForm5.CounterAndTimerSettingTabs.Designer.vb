Partial Class ModuleSettingsForm5
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'ValueLabel10
        '
        Me.ValueLabel10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel10.Name = "ValueLabel10"
        Me.ValueLabel10.Size = New System.Drawing.Size(34, 14)
        Me.ValueLabel10.TabIndex = 199
        Me.ValueLabel10.Text = "C(10)"
        '
        'ValueLabel9
        '
        Me.ValueLabel9.AutoSize = True
        Me.ValueLabel9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel9.Location = New System.Drawing.Point(331, 61)
        Me.ValueLabel9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel9.Name = "ValueLabel9"
        Me.ValueLabel9.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel9.TabIndex = 198
        Me.ValueLabel9.Text = "C(9)"
        '
        'txtC8
        '
        Me.txtC8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC8.Location = New System.Drawing.Point(371, 76)
        Me.txtC8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC8.MaxLength = 5
        Me.txtC8.Name = "txtC8"
        Me.txtC8.ReadOnly = True
        Me.txtC8.Size = New System.Drawing.Size(45, 20)
        Me.txtC8.TabIndex = 197
        Me.txtC8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC9
        '
        Me.txtC9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC9.Location = New System.Drawing.Point(322, 76)
        Me.txtC9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC9.MaxLength = 5
        Me.txtC9.Name = "txtC9"
        Me.txtC9.ReadOnly = True
        Me.txtC9.Size = New System.Drawing.Size(45, 20)
        Me.txtC9.TabIndex = 196
        Me.txtC9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC10
        '
        Me.txtC10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC10.Location = New System.Drawing.Point(273, 76)
        Me.txtC10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC10.MaxLength = 5
        Me.txtC10.Name = "txtC10"
        Me.txtC10.ReadOnly = True
        Me.txtC10.Size = New System.Drawing.Size(45, 20)
        Me.txtC10.TabIndex = 195
        Me.txtC10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC11
        '
        Me.txtC11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC11.Location = New System.Drawing.Point(223, 76)
        Me.txtC11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC11.MaxLength = 5
        Me.txtC11.Name = "txtC11"
        Me.txtC11.ReadOnly = True
        Me.txtC11.Size = New System.Drawing.Size(45, 20)
        Me.txtC11.TabIndex = 194
        Me.txtC11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ValueLabel8
        '
        Me.ValueLabel8.AutoSize = True
        Me.ValueLabel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel8.Location = New System.Drawing.Point(379, 61)
        Me.ValueLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel8.Name = "ValueLabel8"
        Me.ValueLabel8.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel8.TabIndex = 193
        Me.ValueLabel8.Text = "C(8)"
        '
        'ValueLabel7
        '
        Me.ValueLabel7.AutoSize = True
        Me.ValueLabel7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel7.Location = New System.Drawing.Point(36, 18)
        Me.ValueLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel7.Name = "ValueLabel7"
        Me.ValueLabel7.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel7.TabIndex = 192
        Me.ValueLabel7.Text = "C(7)"
        '
        'ValueLabel6
        '
        Me.ValueLabel6.AutoSize = True
        Me.ValueLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel6.Location = New System.Drawing.Point(86, 18)
        Me.ValueLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel6.Name = "ValueLabel6"
        Me.ValueLabel6.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel6.TabIndex = 191
        Me.ValueLabel6.Text = "C(6)"
        '
        'ValueLabel5
        '
        Me.ValueLabel5.AutoSize = True
        Me.ValueLabel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel5.Location = New System.Drawing.Point(134, 18)
        Me.ValueLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel5.Name = "ValueLabel5"
        Me.ValueLabel5.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel5.TabIndex = 190
        Me.ValueLabel5.Text = "C(5)"
        '
        'ValueLabel4
        '
        Me.ValueLabel4.AutoSize = True
        Me.ValueLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueLabel4.Location = New System.Drawing.Point(184, 18)
        Me.ValueLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ValueLabel4.Name = "ValueLabel4"
        Me.ValueLabel4.Size = New System.Drawing.Size(28, 14)
        Me.ValueLabel4.TabIndex = 189
        Me.ValueLabel4.Text = "C(4)"
        '
        'txtC4
        '
        Me.txtC4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC4.Location = New System.Drawing.Point(175, 34)
        Me.txtC4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC4.MaxLength = 5
        Me.txtC4.Name = "txtC4"
        Me.txtC4.ReadOnly = True
        Me.txtC4.Size = New System.Drawing.Size(45, 20)
        Me.txtC4.TabIndex = 188
        Me.txtC4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC5
        '
        Me.txtC5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC5.Location = New System.Drawing.Point(126, 34)
        Me.txtC5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC5.MaxLength = 5
        Me.txtC5.Name = "txtC5"
        Me.txtC5.ReadOnly = True
        Me.txtC5.Size = New System.Drawing.Size(45, 20)
        Me.txtC5.TabIndex = 187
        Me.txtC5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC6
        '
        Me.txtC6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC6.Location = New System.Drawing.Point(77, 34)
        Me.txtC6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC6.MaxLength = 5
        Me.txtC6.Name = "txtC6"
        Me.txtC6.ReadOnly = True
        Me.txtC6.Size = New System.Drawing.Size(45, 20)
        Me.txtC6.TabIndex = 186
        Me.txtC6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC7
        '
        Me.txtC7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC7.Location = New System.Drawing.Point(28, 34)
        Me.txtC7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC7.MaxLength = 5
        Me.txtC7.Name = "txtC7"
        Me.txtC7.ReadOnly = True
        Me.txtC7.Size = New System.Drawing.Size(45, 20)
        Me.txtC7.TabIndex = 185
        Me.txtC7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CounterLabel3
        '
        Me.CounterLabel3.AutoSize = True
        Me.CounterLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterLabel3.Location = New System.Drawing.Point(233, 18)
        Me.CounterLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CounterLabel3.Name = "CounterLabel3"
        Me.CounterLabel3.Size = New System.Drawing.Size(28, 14)
        Me.CounterLabel3.TabIndex = 184
        Me.CounterLabel3.Text = "C(3)"
        '
        'CounterLabel2
        '
        Me.CounterLabel2.AutoSize = True
        Me.CounterLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterLabel2.Location = New System.Drawing.Point(281, 18)
        Me.CounterLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CounterLabel2.Name = "CounterLabel2"
        Me.CounterLabel2.Size = New System.Drawing.Size(28, 14)
        Me.CounterLabel2.TabIndex = 183
        Me.CounterLabel2.Text = "C(2)"
        '
        'CounterLabel1
        '
        Me.CounterLabel1.AutoSize = True
        Me.CounterLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterLabel1.Location = New System.Drawing.Point(330, 18)
        Me.CounterLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CounterLabel1.Name = "CounterLabel1"
        Me.CounterLabel1.Size = New System.Drawing.Size(28, 14)
        Me.CounterLabel1.TabIndex = 182
        Me.CounterLabel1.Text = "C(1)"
        '
        'txtC0
        '
        Me.txtC0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC0.Location = New System.Drawing.Point(371, 34)
        Me.txtC0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC0.MaxLength = 5
        Me.txtC0.Name = "txtC0"
        Me.txtC0.ReadOnly = True
        Me.txtC0.Size = New System.Drawing.Size(45, 20)
        Me.txtC0.TabIndex = 181
        Me.txtC0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC1
        '
        Me.txtC1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC1.Location = New System.Drawing.Point(322, 34)
        Me.txtC1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC1.MaxLength = 5
        Me.txtC1.Name = "txtC1"
        Me.txtC1.ReadOnly = True
        Me.txtC1.Size = New System.Drawing.Size(45, 20)
        Me.txtC1.TabIndex = 180
        Me.txtC1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC2
        '
        Me.txtC2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC2.Location = New System.Drawing.Point(273, 34)
        Me.txtC2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC2.MaxLength = 5
        Me.txtC2.Name = "txtC2"
        Me.txtC2.ReadOnly = True
        Me.txtC2.Size = New System.Drawing.Size(45, 20)
        Me.txtC2.TabIndex = 179
        Me.txtC2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtC3
        '
        Me.txtC3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtC3.Location = New System.Drawing.Point(223, 34)
        Me.txtC3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtC3.MaxLength = 5
        Me.txtC3.Name = "txtC3"
        Me.txtC3.ReadOnly = True
        Me.txtC3.Size = New System.Drawing.Size(45, 20)
        Me.txtC3.TabIndex = 178
        Me.txtC3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CounterLabel0
        '
        Me.CounterLabel0.AutoSize = True
        Me.CounterLabel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterLabel0.Location = New System.Drawing.Point(379, 18)
        Me.CounterLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.CounterLabel0.Name = "CounterLabel0"
        Me.CounterLabel0.Size = New System.Drawing.Size(28, 14)
        Me.CounterLabel0.TabIndex = 177
        Me.CounterLabel0.Text = "C(0)"
        '
        'Tab3
        '
        Me.Tab3.BackColor = System.Drawing.SystemColors.Control
        Me.Tab3.Controls.Add(Me.cmdUpdateTimer)
        Me.Tab3.Controls.Add(Me.cmdRestoreTimer)
        Me.Tab3.Controls.Add(Me.TimerLabel15)
        Me.Tab3.Controls.Add(Me.TimerLabel14)
        Me.Tab3.Controls.Add(Me.TimerLabel13)
        Me.Tab3.Controls.Add(Me.TimerLabel11)
        Me.Tab3.Controls.Add(Me.TimerLabel12)
        Me.Tab3.Controls.Add(Me.TimerLabel10)
        Me.Tab3.Controls.Add(Me.TimerLabel9)
        Me.Tab3.Controls.Add(Me.txtT8)
        Me.Tab3.Controls.Add(Me.txtT9)
        Me.Tab3.Controls.Add(Me.txtT10)
        Me.Tab3.Controls.Add(Me.txtT11)
        Me.Tab3.Controls.Add(Me.txtT12)
        Me.Tab3.Controls.Add(Me.txtT13)
        Me.Tab3.Controls.Add(Me.txtT14)
        Me.Tab3.Controls.Add(Me.txtT15)
        Me.Tab3.Controls.Add(Me.TimerLabel8)
        Me.Tab3.Controls.Add(Me.TimerLabel7)
        Me.Tab3.Controls.Add(Me.TimerLabel6)
        Me.Tab3.Controls.Add(Me.TimerLabel5)
        Me.Tab3.Controls.Add(Me.TimerLabel3)
        Me.Tab3.Controls.Add(Me.TimerLabel4)
        Me.Tab3.Controls.Add(Me.TimerLabel2)
        Me.Tab3.Controls.Add(Me.TimerLabel1)
        Me.Tab3.Controls.Add(Me.txtT0)
        Me.Tab3.Controls.Add(Me.txtT1)
        Me.Tab3.Controls.Add(Me.txtT2)
        Me.Tab3.Controls.Add(Me.txtT3)
        Me.Tab3.Controls.Add(Me.txtT4)
        Me.Tab3.Controls.Add(Me.txtT5)
        Me.Tab3.Controls.Add(Me.txtT6)
        Me.Tab3.Controls.Add(Me.txtT7)
        Me.Tab3.Controls.Add(Me.TimerLabel0)
        Me.Tab3.Location = New System.Drawing.Point(4, 23)
        Me.Tab3.Name = "Tab3"
        Me.Tab3.Size = New System.Drawing.Size(690, 119)
        Me.Tab3.TabIndex = 2
        Me.Tab3.Text = "Timer Setting Value"
        '
        'cmdUpdateTimer
        '
        Me.cmdUpdateTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateTimer.Location = New System.Drawing.Point(473, 62)
        Me.cmdUpdateTimer.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateTimer.Name = "cmdUpdateTimer"
        Me.cmdUpdateTimer.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateTimer.TabIndex = 212
        Me.cmdUpdateTimer.Text = "Update"
        Me.cmdUpdateTimer.UseVisualStyleBackColor = True
        '
        'cmdRestoreTimer
        '
        Me.cmdRestoreTimer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreTimer.Location = New System.Drawing.Point(473, 28)
        Me.cmdRestoreTimer.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreTimer.Name = "cmdRestoreTimer"
        Me.cmdRestoreTimer.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreTimer.TabIndex = 211
        Me.cmdRestoreTimer.Text = "Restore"
        Me.cmdRestoreTimer.UseVisualStyleBackColor = True
        '
        'TimerLabel15
        '
        Me.TimerLabel15.AutoSize = True
        Me.TimerLabel15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel15.Location = New System.Drawing.Point(33, 61)
        Me.TimerLabel15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel15.Name = "TimerLabel15"
        Me.TimerLabel15.Size = New System.Drawing.Size(33, 14)
        Me.TimerLabel15.TabIndex = 207
        Me.TimerLabel15.Text = "T(15)"
        '
        'TimerLabel14
        '
        Me.TimerLabel14.AutoSize = True
        Me.TimerLabel14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel14.Location = New System.Drawing.Point(83, 61)
        Me.TimerLabel14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel14.Name = "TimerLabel14"
        Me.TimerLabel14.Size = New System.Drawing.Size(33, 14)
        Me.TimerLabel14.TabIndex = 206
        Me.TimerLabel14.Text = "T(14)"
        '
        'TimerLabel13
        '
        Me.TimerLabel13.AutoSize = True
        Me.TimerLabel13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel13.Location = New System.Drawing.Point(132, 61)
        Me.TimerLabel13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel13.Name = "TimerLabel13"
        Me.TimerLabel13.Size = New System.Drawing.Size(33, 14)
        Me.TimerLabel13.TabIndex = 205
        Me.TimerLabel13.Text = "T(13)"
        '
        'TimerLabel11
        '
        Me.TimerLabel11.AutoSize = True
        Me.TimerLabel11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel11.Location = New System.Drawing.Point(230, 61)
        Me.TimerLabel11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel11.Name = "TimerLabel11"
        Me.TimerLabel11.Size = New System.Drawing.Size(32, 14)
        Me.TimerLabel11.TabIndex = 204
        Me.TimerLabel11.Text = "T(11)"
        '
        'TimerLabel12
        '
        Me.TimerLabel12.AutoSize = True
        Me.TimerLabel12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel12.Location = New System.Drawing.Point(181, 61)
        Me.TimerLabel12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel12.Name = "TimerLabel12"
        Me.TimerLabel12.Size = New System.Drawing.Size(33, 14)
        Me.TimerLabel12.TabIndex = 203
        Me.TimerLabel12.Text = "T(12)"
        '
        'TimerLabel10
        '
        Me.TimerLabel10.AutoSize = True
        Me.TimerLabel10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel10.Location = New System.Drawing.Point(279, 61)
        Me.TimerLabel10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel10.Name = "TimerLabel10"
        Me.TimerLabel10.Size = New System.Drawing.Size(33, 14)
        Me.TimerLabel10.TabIndex = 202
        Me.TimerLabel10.Text = "T(10)"
        '
        'TimerLabel9
        '
        Me.TimerLabel9.AutoSize = True
        Me.TimerLabel9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel9.Location = New System.Drawing.Point(331, 61)
        Me.TimerLabel9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel9.Name = "TimerLabel9"
        Me.TimerLabel9.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel9.TabIndex = 201
        Me.TimerLabel9.Text = "T(9)"
        '
        'txtT8
        '
        Me.txtT8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT8.Location = New System.Drawing.Point(371, 76)
        Me.txtT8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT8.MaxLength = 5
        Me.txtT8.Name = "txtT8"
        Me.txtT8.ReadOnly = True
        Me.txtT8.Size = New System.Drawing.Size(45, 20)
        Me.txtT8.TabIndex = 200
        Me.txtT8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT9
        '
        Me.txtT9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT9.Location = New System.Drawing.Point(322, 76)
        Me.txtT9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT9.MaxLength = 5
        Me.txtT9.Name = "txtT9"
        Me.txtT9.ReadOnly = True
        Me.txtT9.Size = New System.Drawing.Size(45, 20)
        Me.txtT9.TabIndex = 199
        Me.txtT9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT10
        '
        Me.txtT10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT10.Location = New System.Drawing.Point(273, 76)
        Me.txtT10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT10.MaxLength = 5
        Me.txtT10.Name = "txtT10"
        Me.txtT10.ReadOnly = True
        Me.txtT10.Size = New System.Drawing.Size(45, 20)
        Me.txtT10.TabIndex = 198
        Me.txtT10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT11
        '
        Me.txtT11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT11.Location = New System.Drawing.Point(223, 76)
        Me.txtT11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT11.MaxLength = 5
        Me.txtT11.Name = "txtT11"
        Me.txtT11.ReadOnly = True
        Me.txtT11.Size = New System.Drawing.Size(45, 20)
        Me.txtT11.TabIndex = 197
        Me.txtT11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT12
        '
        Me.txtT12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT12.Location = New System.Drawing.Point(175, 76)
        Me.txtT12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT12.MaxLength = 5
        Me.txtT12.Name = "txtT12"
        Me.txtT12.ReadOnly = True
        Me.txtT12.Size = New System.Drawing.Size(45, 20)
        Me.txtT12.TabIndex = 196
        Me.txtT12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT13
        '
        Me.txtT13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT13.Location = New System.Drawing.Point(126, 76)
        Me.txtT13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT13.MaxLength = 5
        Me.txtT13.Name = "txtT13"
        Me.txtT13.ReadOnly = True
        Me.txtT13.Size = New System.Drawing.Size(45, 20)
        Me.txtT13.TabIndex = 195
        Me.txtT13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT14
        '
        Me.txtT14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT14.Location = New System.Drawing.Point(77, 76)
        Me.txtT14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT14.MaxLength = 5
        Me.txtT14.Name = "txtT14"
        Me.txtT14.ReadOnly = True
        Me.txtT14.Size = New System.Drawing.Size(45, 20)
        Me.txtT14.TabIndex = 194
        Me.txtT14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT15
        '
        Me.txtT15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT15.Location = New System.Drawing.Point(28, 76)
        Me.txtT15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT15.MaxLength = 5
        Me.txtT15.Name = "txtT15"
        Me.txtT15.ReadOnly = True
        Me.txtT15.Size = New System.Drawing.Size(45, 20)
        Me.txtT15.TabIndex = 193
        Me.txtT15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TimerLabel8
        '
        Me.TimerLabel8.AutoSize = True
        Me.TimerLabel8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel8.Location = New System.Drawing.Point(379, 61)
        Me.TimerLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel8.Name = "TimerLabel8"
        Me.TimerLabel8.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel8.TabIndex = 192
        Me.TimerLabel8.Text = "T(8)"
        '
        'TimerLabel7
        '
        Me.TimerLabel7.AutoSize = True
        Me.TimerLabel7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel7.Location = New System.Drawing.Point(36, 18)
        Me.TimerLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel7.Name = "TimerLabel7"
        Me.TimerLabel7.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel7.TabIndex = 191
        Me.TimerLabel7.Text = "T(7)"
        '
        'TimerLabel6
        '
        Me.TimerLabel6.AutoSize = True
        Me.TimerLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel6.Location = New System.Drawing.Point(86, 18)
        Me.TimerLabel6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel6.Name = "TimerLabel6"
        Me.TimerLabel6.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel6.TabIndex = 190
        Me.TimerLabel6.Text = "T(6)"
        '
        'TimerLabel5
        '
        Me.TimerLabel5.AutoSize = True
        Me.TimerLabel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel5.Location = New System.Drawing.Point(134, 18)
        Me.TimerLabel5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel5.Name = "TimerLabel5"
        Me.TimerLabel5.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel5.TabIndex = 189
        Me.TimerLabel5.Text = "T(5)"
        '
        'TimerLabel3
        '
        Me.TimerLabel3.AutoSize = True
        Me.TimerLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel3.Location = New System.Drawing.Point(233, 18)
        Me.TimerLabel3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel3.Name = "TimerLabel3"
        Me.TimerLabel3.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel3.TabIndex = 188
        Me.TimerLabel3.Text = "T(3)"
        '
        'TimerLabel4
        '
        Me.TimerLabel4.AutoSize = True
        Me.TimerLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel4.Location = New System.Drawing.Point(184, 18)
        Me.TimerLabel4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel4.Name = "TimerLabel4"
        Me.TimerLabel4.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel4.TabIndex = 187
        Me.TimerLabel4.Text = "T(4)"
        '
        'TimerLabel2
        '
        Me.TimerLabel2.AutoSize = True
        Me.TimerLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel2.Location = New System.Drawing.Point(281, 18)
        Me.TimerLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel2.Name = "TimerLabel2"
        Me.TimerLabel2.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel2.TabIndex = 186
        Me.TimerLabel2.Text = "T(2)"
        '
        'TimerLabel1
        '
        Me.TimerLabel1.AutoSize = True
        Me.TimerLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel1.Location = New System.Drawing.Point(330, 18)
        Me.TimerLabel1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel1.Name = "TimerLabel1"
        Me.TimerLabel1.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel1.TabIndex = 185
        Me.TimerLabel1.Text = "T(1)"
        '
        'txtT0
        '
        Me.txtT0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT0.Location = New System.Drawing.Point(371, 34)
        Me.txtT0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT0.MaxLength = 5
        Me.txtT0.Name = "txtT0"
        Me.txtT0.ReadOnly = True
        Me.txtT0.Size = New System.Drawing.Size(45, 20)
        Me.txtT0.TabIndex = 184
        Me.txtT0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT1
        '
        Me.txtT1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT1.Location = New System.Drawing.Point(322, 34)
        Me.txtT1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT1.MaxLength = 5
        Me.txtT1.Name = "txtT1"
        Me.txtT1.ReadOnly = True
        Me.txtT1.Size = New System.Drawing.Size(45, 20)
        Me.txtT1.TabIndex = 183
        Me.txtT1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT2
        '
        Me.txtT2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT2.Location = New System.Drawing.Point(273, 34)
        Me.txtT2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT2.MaxLength = 5
        Me.txtT2.Name = "txtT2"
        Me.txtT2.ReadOnly = True
        Me.txtT2.Size = New System.Drawing.Size(45, 20)
        Me.txtT2.TabIndex = 182
        Me.txtT2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT3
        '
        Me.txtT3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT3.Location = New System.Drawing.Point(223, 34)
        Me.txtT3.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT3.MaxLength = 5
        Me.txtT3.Name = "txtT3"
        Me.txtT3.ReadOnly = True
        Me.txtT3.Size = New System.Drawing.Size(45, 20)
        Me.txtT3.TabIndex = 181
        Me.txtT3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT4
        '
        Me.txtT4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT4.Location = New System.Drawing.Point(175, 34)
        Me.txtT4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT4.MaxLength = 5
        Me.txtT4.Name = "txtT4"
        Me.txtT4.ReadOnly = True
        Me.txtT4.Size = New System.Drawing.Size(45, 20)
        Me.txtT4.TabIndex = 180
        Me.txtT4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT5
        '
        Me.txtT5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT5.Location = New System.Drawing.Point(126, 34)
        Me.txtT5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT5.MaxLength = 5
        Me.txtT5.Name = "txtT5"
        Me.txtT5.ReadOnly = True
        Me.txtT5.Size = New System.Drawing.Size(45, 20)
        Me.txtT5.TabIndex = 179
        Me.txtT5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT6
        '
        Me.txtT6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT6.Location = New System.Drawing.Point(77, 34)
        Me.txtT6.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT6.MaxLength = 5
        Me.txtT6.Name = "txtT6"
        Me.txtT6.ReadOnly = True
        Me.txtT6.Size = New System.Drawing.Size(45, 20)
        Me.txtT6.TabIndex = 178
        Me.txtT6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtT7
        '
        Me.txtT7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtT7.Location = New System.Drawing.Point(28, 34)
        Me.txtT7.Margin = New System.Windows.Forms.Padding(2)
        Me.txtT7.MaxLength = 5
        Me.txtT7.Name = "txtT7"
        Me.txtT7.ReadOnly = True
        Me.txtT7.Size = New System.Drawing.Size(45, 20)
        Me.txtT7.TabIndex = 177
        Me.txtT7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TimerLabel0
        '
        Me.TimerLabel0.AutoSize = True
        Me.TimerLabel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimerLabel0.Location = New System.Drawing.Point(379, 18)
        Me.TimerLabel0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.TimerLabel0.Name = "TimerLabel0"
        Me.TimerLabel0.Size = New System.Drawing.Size(27, 14)
        Me.TimerLabel0.TabIndex = 176
        Me.TimerLabel0.Text = "T(0)"
        '
        'Tab4
        '
        Me.Tab4.BackColor = System.Drawing.SystemColors.Control
        Me.Tab4.Controls.Add(Me.lblCounter15)
        Me.Tab4.Controls.Add(Me.lblCounter14)
        Me.Tab4.Controls.Add(Me.lblCounter13)
        Me.Tab4.Controls.Add(Me.lblCounter12)
        Me.Tab4.Controls.Add(Me.txtCounter12)
        Me.Tab4.Controls.Add(Me.txtCounter13)
        Me.Tab4.Controls.Add(Me.txtCounter14)
        Me.Tab4.Controls.Add(Me.txtCounter15)
        Me.Tab4.Controls.Add(Me.lblCounter11)
        Me.Tab4.Controls.Add(Me.lblCounter10)
        Me.Tab4.Controls.Add(Me.lblCounter9)
        Me.Tab4.Controls.Add(Me.txtCounter8)
        Me.Tab4.Controls.Add(Me.txtCounter9)
        Me.Tab4.Controls.Add(Me.txtCounter10)
        Me.Tab4.Controls.Add(Me.txtCounter11)
        Me.Tab4.Controls.Add(Me.lblCounter8)
        Me.Tab4.Controls.Add(Me.lblCounter7)
        Me.Tab4.Controls.Add(Me.lblCounter6)
        Me.Tab4.Controls.Add(Me.lblCounter5)
        Me.Tab4.Controls.Add(Me.lblCounter4)
        Me.Tab4.Controls.Add(Me.txtCounter4)
        Me.Tab4.Controls.Add(Me.txtCounter5)
        Me.Tab4.Controls.Add(Me.txtCounter6)
        Me.Tab4.Controls.Add(Me.txtCounter7)
        Me.Tab4.Controls.Add(Me.lblCounter3)
        Me.Tab4.Controls.Add(Me.lblCounter2)
        Me.Tab4.Controls.Add(Me.lblCounter1)
        Me.Tab4.Controls.Add(Me.txtCounter0)
        Me.Tab4.Controls.Add(Me.txtCounter1)
        Me.Tab4.Controls.Add(Me.txtCounter2)
        Me.Tab4.Controls.Add(Me.txtCounter3)
        Me.Tab4.Controls.Add(Me.lblCounter0)
        Me.Tab4.Location = New System.Drawing.Point(4, 23)
        Me.Tab4.Name = "Tab4"
        Me.Tab4.Size = New System.Drawing.Size(690, 119)
        Me.Tab4.TabIndex = 3
        Me.Tab4.Text = "Counter Current Value"
        '
        'lblCounter15
        '
        Me.lblCounter15.AutoSize = True
        Me.lblCounter15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter15.Location = New System.Drawing.Point(33, 61)
        Me.lblCounter15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter15.Name = "lblCounter15"
        Me.lblCounter15.Size = New System.Drawing.Size(34, 14)
        Me.lblCounter15.TabIndex = 176
        Me.lblCounter15.Text = "C(15)"
        '
        'lblCounter14
        '
        Me.lblCounter14.AutoSize = True
        Me.lblCounter14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter14.Location = New System.Drawing.Point(83, 61)
        Me.lblCounter14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter14.Name = "lblCounter14"
        Me.lblCounter14.Size = New System.Drawing.Size(34, 14)
        Me.lblCounter14.TabIndex = 175
        Me.lblCounter14.Text = "C(14)"
        '
        'lblCounter13
        '
        Me.lblCounter13.AutoSize = True
        Me.lblCounter13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter13.Location = New System.Drawing.Point(132, 61)
        Me.lblCounter13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter13.Name = "lblCounter13"
        Me.lblCounter13.Size = New System.Drawing.Size(34, 14)
        Me.lblCounter13.TabIndex = 174
        Me.lblCounter13.Text = "C(13)"
        '
        'lblCounter12
        '
        Me.lblCounter12.AutoSize = True
        Me.lblCounter12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter12.Location = New System.Drawing.Point(181, 61)
        Me.lblCounter12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter12.Name = "lblCounter12"
        Me.lblCounter12.Size = New System.Drawing.Size(34, 14)
        Me.lblCounter12.TabIndex = 173
        Me.lblCounter12.Text = "C(12)"
        '
        'txtCounter12
        '
        Me.txtCounter12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter12.Location = New System.Drawing.Point(175, 76)
        Me.txtCounter12.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter12.MaxLength = 5
        Me.txtCounter12.Name = "txtCounter12"
        Me.txtCounter12.ReadOnly = True
        Me.txtCounter12.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter12.TabIndex = 172
        Me.txtCounter12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter13
        '
        Me.txtCounter13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter13.Location = New System.Drawing.Point(126, 76)
        Me.txtCounter13.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter13.MaxLength = 5
        Me.txtCounter13.Name = "txtCounter13"
        Me.txtCounter13.ReadOnly = True
        Me.txtCounter13.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter13.TabIndex = 171
        Me.txtCounter13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter14
        '
        Me.txtCounter14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter14.Location = New System.Drawing.Point(77, 76)
        Me.txtCounter14.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter14.MaxLength = 5
        Me.txtCounter14.Name = "txtCounter14"
        Me.txtCounter14.ReadOnly = True
        Me.txtCounter14.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter14.TabIndex = 170
        Me.txtCounter14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter15
        '
        Me.txtCounter15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter15.Location = New System.Drawing.Point(28, 76)
        Me.txtCounter15.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter15.MaxLength = 5
        Me.txtCounter15.Name = "txtCounter15"
        Me.txtCounter15.ReadOnly = True
        Me.txtCounter15.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter15.TabIndex = 169
        Me.txtCounter15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCounter11
        '
        Me.lblCounter11.AutoSize = True
        Me.lblCounter11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter11.Location = New System.Drawing.Point(230, 61)
        Me.lblCounter11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter11.Name = "lblCounter11"
        Me.lblCounter11.Size = New System.Drawing.Size(33, 14)
        Me.lblCounter11.TabIndex = 168
        Me.lblCounter11.Text = "C(11)"
        '
        'lblCounter10
        '
        Me.lblCounter10.AutoSize = True
        Me.lblCounter10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter10.Location = New System.Drawing.Point(279, 61)
        Me.lblCounter10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter10.Name = "lblCounter10"
        Me.lblCounter10.Size = New System.Drawing.Size(34, 14)
        Me.lblCounter10.TabIndex = 167
        Me.lblCounter10.Text = "C(10)"
        '
        'lblCounter9
        '
        Me.lblCounter9.AutoSize = True
        Me.lblCounter9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter9.Location = New System.Drawing.Point(331, 61)
        Me.lblCounter9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter9.Name = "lblCounter9"
        Me.lblCounter9.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter9.TabIndex = 166
        Me.lblCounter9.Text = "C(9)"
        '
        'txtCounter8
        '
        Me.txtCounter8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter8.Location = New System.Drawing.Point(371, 76)
        Me.txtCounter8.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter8.MaxLength = 5
        Me.txtCounter8.Name = "txtCounter8"
        Me.txtCounter8.ReadOnly = True
        Me.txtCounter8.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter8.TabIndex = 165
        Me.txtCounter8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter9
        '
        Me.txtCounter9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter9.Location = New System.Drawing.Point(322, 76)
        Me.txtCounter9.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter9.MaxLength = 5
        Me.txtCounter9.Name = "txtCounter9"
        Me.txtCounter9.ReadOnly = True
        Me.txtCounter9.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter9.TabIndex = 164
        Me.txtCounter9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter10
        '
        Me.txtCounter10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter10.Location = New System.Drawing.Point(273, 76)
        Me.txtCounter10.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter10.MaxLength = 5
        Me.txtCounter10.Name = "txtCounter10"
        Me.txtCounter10.ReadOnly = True
        Me.txtCounter10.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter10.TabIndex = 163
        Me.txtCounter10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter11
        '
        Me.txtCounter11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter11.Location = New System.Drawing.Point(223, 76)
        Me.txtCounter11.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter11.MaxLength = 5
        Me.txtCounter11.Name = "txtCounter11"
        Me.txtCounter11.ReadOnly = True
        Me.txtCounter11.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter11.TabIndex = 162
        Me.txtCounter11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCounter8
        '
        Me.lblCounter8.AutoSize = True
        Me.lblCounter8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter8.Location = New System.Drawing.Point(379, 61)
        Me.lblCounter8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter8.Name = "lblCounter8"
        Me.lblCounter8.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter8.TabIndex = 161
        Me.lblCounter8.Text = "C(8)"
        '
        'lblCounter7
        '
        Me.lblCounter7.AutoSize = True
        Me.lblCounter7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter7.Location = New System.Drawing.Point(36, 18)
        Me.lblCounter7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter7.Name = "lblCounter7"
        Me.lblCounter7.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter7.TabIndex = 160
        Me.lblCounter7.Text = "C(7)"
        '
        'lblCounter6
        '
        Me.lblCounter6.AutoSize = True
        Me.lblCounter6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter6.Location = New System.Drawing.Point(86, 18)
        Me.lblCounter6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter6.Name = "lblCounter6"
        Me.lblCounter6.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter6.TabIndex = 159
        Me.lblCounter6.Text = "C(6)"
        '
        'lblCounter5
        '
        Me.lblCounter5.AutoSize = True
        Me.lblCounter5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter5.Location = New System.Drawing.Point(134, 18)
        Me.lblCounter5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter5.Name = "lblCounter5"
        Me.lblCounter5.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter5.TabIndex = 158
        Me.lblCounter5.Text = "C(5)"
        '
        'lblCounter4
        '
        Me.lblCounter4.AutoSize = True
        Me.lblCounter4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCounter4.Location = New System.Drawing.Point(184, 18)
        Me.lblCounter4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCounter4.Name = "lblCounter4"
        Me.lblCounter4.Size = New System.Drawing.Size(28, 14)
        Me.lblCounter4.TabIndex = 157
        Me.lblCounter4.Text = "C(4)"
        '
        'txtCounter4
        '
        Me.txtCounter4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter4.Location = New System.Drawing.Point(175, 34)
        Me.txtCounter4.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter4.MaxLength = 5
        Me.txtCounter4.Name = "txtCounter4"
        Me.txtCounter4.ReadOnly = True
        Me.txtCounter4.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter4.TabIndex = 156
        Me.txtCounter4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter5
        '
        Me.txtCounter5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCounter5.Location = New System.Drawing.Point(126, 34)
        Me.txtCounter5.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCounter5.MaxLength = 5
        Me.txtCounter5.Name = "txtCounter5"
        Me.txtCounter5.ReadOnly = True
        Me.txtCounter5.Size = New System.Drawing.Size(45, 20)
        Me.txtCounter5.TabIndex = 155
        Me.txtCounter5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtCounter6
        '
        Me.txtCounter6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
