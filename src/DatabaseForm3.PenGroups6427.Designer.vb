Partial Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
        Me.Panel6.Controls.Add(Me.cmdSwitch6)
        Me.Panel6.Controls.Add(Me.VerticalPenPanel6)
        Me.Panel6.Controls.Add(Me.PenPanel69)
        Me.Panel6.Controls.Add(Me.cmdPen6)
        Me.Panel6.Controls.Add(Me.lblPercentR6)
        Me.Panel6.Controls.Add(Me.lblPercentL6)
        Me.Panel6.Controls.Add(Me.PenPanel60)
        Me.Panel6.Controls.Add(Me.PenPanel61)
        Me.Panel6.Controls.Add(Me.PenPanel62)
        Me.Panel6.Controls.Add(Me.PenPanel63)
        Me.Panel6.Controls.Add(Me.PenPanel64)
        Me.Panel6.Controls.Add(Me.PenPanel65)
        Me.Panel6.Controls.Add(Me.PenPanel66)
        Me.Panel6.Controls.Add(Me.PenPanel67)
        Me.Panel6.Controls.Add(Me.PenPanel68)
        Me.Panel6.Controls.Add(Me.lblValL6)
        Me.Panel6.Controls.Add(Me.lblValR6)
        Me.Panel6.Controls.Add(Me.lblMaxL6)
        Me.Panel6.Controls.Add(Me.lblMaxR6)
        Me.Panel6.Controls.Add(Me.lblDataL6)
        Me.Panel6.Controls.Add(Me.lblDataR6)
        Me.Panel6.Location = New System.Drawing.Point(6, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(146, 115)
        Me.Panel6.TabIndex = 111
        '
        'LeftLowLabel6
        '
        Me.LeftLowLabel6.BackColor = System.Drawing.Color.White
        Me.LeftLowLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftLowLabel6.ForeColor = System.Drawing.Color.Green
        Me.LeftLowLabel6.Location = New System.Drawing.Point(-2, 68)
        Me.LeftLowLabel6.Name = "LeftLowLabel6"
        Me.LeftLowLabel6.Size = New System.Drawing.Size(62, 15)
        Me.LeftLowLabel6.TabIndex = 209
        Me.LeftLowLabel6.Text = "Lo Alarm :"
        Me.LeftLowLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RightLowLabel6
        '
        Me.RightLowLabel6.BackColor = System.Drawing.Color.White
        Me.RightLowLabel6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightLowLabel6.ForeColor = System.Drawing.Color.Green
        Me.RightLowLabel6.Location = New System.Drawing.Point(61, 68)
        Me.RightLowLabel6.Name = "RightLowLabel6"
        Me.RightLowLabel6.Size = New System.Drawing.Size(45, 15)
        Me.RightLowLabel6.TabIndex = 208
        Me.RightLowLabel6.Text = "100"
        Me.RightLowLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL6
        '
        Me.lblHighL6.BackColor = System.Drawing.Color.White
        Me.lblHighL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL6.ForeColor = System.Drawing.Color.Green
        Me.lblHighL6.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL6.Name = "lblHighL6"
        Me.lblHighL6.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL6.TabIndex = 207
        Me.lblHighL6.Text = "Hi Alarm :"
        Me.lblHighL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR6
        '
        Me.lblHighR6.BackColor = System.Drawing.Color.White
        Me.lblHighR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR6.ForeColor = System.Drawing.Color.Green
        Me.lblHighR6.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR6.Name = "lblHighR6"
        Me.lblHighR6.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR6.TabIndex = 206
        Me.lblHighR6.Text = "100"
        Me.lblHighR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VerticalPenPanel6
        '
        Me.VerticalPenPanel6.BackColor = System.Drawing.Color.White
        Me.VerticalPenPanel6.ForeColor = System.Drawing.Color.White
        Me.VerticalPenPanel6.Location = New System.Drawing.Point(123, 2)
        Me.VerticalPenPanel6.Name = "VerticalPenPanel6"
        Me.VerticalPenPanel6.Size = New System.Drawing.Size(1, 87)
        Me.VerticalPenPanel6.TabIndex = 200
        '
        'PenPanel69
        '
        Me.PenPanel69.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel69.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel69.Location = New System.Drawing.Point(109, 8)
        Me.PenPanel69.Name = "PenPanel69"
        Me.PenPanel69.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel69.TabIndex = 179
        '
        'lblPercentR6
        '
        Me.lblPercentR6.BackColor = System.Drawing.Color.White
        Me.lblPercentR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR6.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR6.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR6.Name = "lblPercentR6"
        Me.lblPercentR6.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR6.TabIndex = 156
        Me.lblPercentR6.Text = "%"
        Me.lblPercentR6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL6
        '
        Me.lblPercentL6.BackColor = System.Drawing.Color.White
        Me.lblPercentL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL6.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL6.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL6.Name = "lblPercentL6"
        Me.lblPercentL6.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL6.TabIndex = 154
        Me.lblPercentL6.Text = "100"
        Me.lblPercentL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenPanel60
        '
        Me.PenPanel60.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel60.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel60.Location = New System.Drawing.Point(109, 80)
        Me.PenPanel60.Name = "PenPanel60"
        Me.PenPanel60.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel60.TabIndex = 153
        '
        'PenPanel61
        '
        Me.PenPanel61.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel61.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel61.Location = New System.Drawing.Point(109, 72)
        Me.PenPanel61.Name = "PenPanel61"
        Me.PenPanel61.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel61.TabIndex = 152
        '
        'PenPanel62
        '
        Me.PenPanel62.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel62.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel62.Location = New System.Drawing.Point(109, 64)
        Me.PenPanel62.Name = "PenPanel62"
        Me.PenPanel62.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel62.TabIndex = 151
        '
        'PenPanel63
        '
        Me.PenPanel63.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel63.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel63.Location = New System.Drawing.Point(109, 56)
        Me.PenPanel63.Name = "PenPanel63"
        Me.PenPanel63.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel63.TabIndex = 150
        '
        'PenPanel64
        '
        Me.PenPanel64.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel64.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel64.Location = New System.Drawing.Point(109, 48)
        Me.PenPanel64.Name = "PenPanel64"
        Me.PenPanel64.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel64.TabIndex = 149
        '
        'PenPanel65
        '
        Me.PenPanel65.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel65.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel65.Location = New System.Drawing.Point(109, 40)
        Me.PenPanel65.Name = "PenPanel65"
        Me.PenPanel65.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel65.TabIndex = 148
        '
        'PenPanel66
        '
        Me.PenPanel66.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel66.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel66.Location = New System.Drawing.Point(109, 32)
        Me.PenPanel66.Name = "PenPanel66"
        Me.PenPanel66.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel66.TabIndex = 147
        '
        'PenPanel67
        '
        Me.PenPanel67.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel67.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel67.Location = New System.Drawing.Point(109, 24)
        Me.PenPanel67.Name = "PenPanel67"
        Me.PenPanel67.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel67.TabIndex = 146
        '
        'PenPanel68
        '
        Me.PenPanel68.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel68.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel68.Location = New System.Drawing.Point(109, 16)
        Me.PenPanel68.Name = "PenPanel68"
        Me.PenPanel68.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel68.TabIndex = 145
        '
        'lblValL6
        '
        Me.lblValL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL6.ForeColor = System.Drawing.Color.Green
        Me.lblValL6.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL6.Name = "lblValL6"
        Me.lblValL6.Size = New System.Drawing.Size(62, 15)
        Me.lblValL6.TabIndex = 144
        Me.lblValL6.Text = "Value :"
        Me.lblValL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR6
        '
        Me.lblValR6.BackColor = System.Drawing.Color.White
        Me.lblValR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR6.ForeColor = System.Drawing.Color.Green
        Me.lblValR6.Location = New System.Drawing.Point(61, 38)
        Me.lblValR6.Name = "lblValR6"
        Me.lblValR6.Size = New System.Drawing.Size(45, 15)
        Me.lblValR6.TabIndex = 143
        Me.lblValR6.Text = "100"
        Me.lblValR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL6
        '
        Me.lblMaxL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL6.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL6.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL6.Name = "lblMaxL6"
        Me.lblMaxL6.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL6.TabIndex = 142
        Me.lblMaxL6.Text = "Max :"
        Me.lblMaxL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR6
        '
        Me.lblMaxR6.BackColor = System.Drawing.Color.White
        Me.lblMaxR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR6.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR6.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR6.Name = "lblMaxR6"
        Me.lblMaxR6.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR6.TabIndex = 141
        Me.lblMaxR6.Text = "100"
        Me.lblMaxR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL6
        '
        Me.lblDataL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL6.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL6.Name = "lblDataL6"
        Me.lblDataL6.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL6.TabIndex = 140
        Me.lblDataL6.Text = "Data :"
        Me.lblDataL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR6
        '
        Me.lblDataR6.BackColor = System.Drawing.Color.White
        Me.lblDataR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR6.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR6.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR6.Name = "lblDataR6"
        Me.lblDataR6.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR6.TabIndex = 139
        Me.lblDataR6.Text = "AM250"
        Me.lblDataR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenGroup4
        '
        Me.PenGroup4.Controls.Add(Me.AxChartPen4)
        Me.PenGroup4.Controls.Add(Me.Panel4)
        Me.PenGroup4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PenGroup4.Location = New System.Drawing.Point(470, 157)
        Me.PenGroup4.Name = "PenGroup4"
        Me.PenGroup4.Size = New System.Drawing.Size(457, 141)
        Me.PenGroup4.TabIndex = 116
        Me.PenGroup4.TabStop = False
        Me.PenGroup4.Text = " Pen4 "
        '
        'AxChartPen4
        '
        Me.AxChartPen4.DataSource = Nothing
        Me.AxChartPen4.Enabled = True
        Me.AxChartPen4.Location = New System.Drawing.Point(166, 15)
        Me.AxChartPen4.Name = "AxChartPen4"
        Me.AxChartPen4.OcxState = CType(resources.GetObject("AxChartPen4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen4.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen4.TabIndex = 112
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.cmdTagInfo4)
        Me.Panel4.Controls.Add(Me.cmdAlarm4)
        Me.Panel4.Controls.Add(Me.LeftLowLabel4)
        Me.Panel4.Controls.Add(Me.RightLowLabel4)
        Me.Panel4.Controls.Add(Me.lblHighL4)
        Me.Panel4.Controls.Add(Me.lblHighR4)
        Me.Panel4.Controls.Add(Me.cmdSwitch4)
        Me.Panel4.Controls.Add(Me.VerticalPenPanel4)
        Me.Panel4.Controls.Add(Me.PenPanel49)
        Me.Panel4.Controls.Add(Me.cmdPen4)
        Me.Panel4.Controls.Add(Me.lblPercentR4)
        Me.Panel4.Controls.Add(Me.lblPercentL4)
        Me.Panel4.Controls.Add(Me.PenPanel40)
        Me.Panel4.Controls.Add(Me.PenPanel41)
        Me.Panel4.Controls.Add(Me.PenPanel42)
        Me.Panel4.Controls.Add(Me.PenPanel43)
        Me.Panel4.Controls.Add(Me.PenPanel44)
        Me.Panel4.Controls.Add(Me.PenPanel45)
        Me.Panel4.Controls.Add(Me.PenPanel46)
        Me.Panel4.Controls.Add(Me.PenPanel47)
        Me.Panel4.Controls.Add(Me.PenPanel48)
        Me.Panel4.Controls.Add(Me.lblValL4)
        Me.Panel4.Controls.Add(Me.lblValR4)
        Me.Panel4.Controls.Add(Me.lblMaxL4)
        Me.Panel4.Controls.Add(Me.lblMaxR4)
        Me.Panel4.Controls.Add(Me.lblDataL4)
        Me.Panel4.Controls.Add(Me.lblDataR4)
        Me.Panel4.Location = New System.Drawing.Point(6, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(146, 115)
        Me.Panel4.TabIndex = 111
        '
        'LeftLowLabel4
        '
        Me.LeftLowLabel4.BackColor = System.Drawing.Color.White
        Me.LeftLowLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LeftLowLabel4.ForeColor = System.Drawing.Color.Green
        Me.LeftLowLabel4.Location = New System.Drawing.Point(-2, 68)
        Me.LeftLowLabel4.Name = "LeftLowLabel4"
        Me.LeftLowLabel4.Size = New System.Drawing.Size(62, 15)
        Me.LeftLowLabel4.TabIndex = 209
        Me.LeftLowLabel4.Text = "Lo Alarm :"
        Me.LeftLowLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RightLowLabel4
        '
        Me.RightLowLabel4.BackColor = System.Drawing.Color.White
        Me.RightLowLabel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RightLowLabel4.ForeColor = System.Drawing.Color.Green
        Me.RightLowLabel4.Location = New System.Drawing.Point(61, 68)
        Me.RightLowLabel4.Name = "RightLowLabel4"
        Me.RightLowLabel4.Size = New System.Drawing.Size(45, 15)
        Me.RightLowLabel4.TabIndex = 208
        Me.RightLowLabel4.Text = "100"
        Me.RightLowLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL4
        '
        Me.lblHighL4.BackColor = System.Drawing.Color.White
        Me.lblHighL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL4.ForeColor = System.Drawing.Color.Green
        Me.lblHighL4.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL4.Name = "lblHighL4"
        Me.lblHighL4.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL4.TabIndex = 207
        Me.lblHighL4.Text = "Hi Alarm :"
        Me.lblHighL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR4
        '
        Me.lblHighR4.BackColor = System.Drawing.Color.White
        Me.lblHighR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR4.ForeColor = System.Drawing.Color.Green
        Me.lblHighR4.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR4.Name = "lblHighR4"
        Me.lblHighR4.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR4.TabIndex = 206
        Me.lblHighR4.Text = "100"
        Me.lblHighR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VerticalPenPanel4
        '
        Me.VerticalPenPanel4.BackColor = System.Drawing.Color.White
        Me.VerticalPenPanel4.ForeColor = System.Drawing.Color.White
        Me.VerticalPenPanel4.Location = New System.Drawing.Point(123, 2)
        Me.VerticalPenPanel4.Name = "VerticalPenPanel4"
        Me.VerticalPenPanel4.Size = New System.Drawing.Size(1, 87)
        Me.VerticalPenPanel4.TabIndex = 200
        '
        'PenPanel49
        '
        Me.PenPanel49.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel49.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel49.Location = New System.Drawing.Point(109, 8)
        Me.PenPanel49.Name = "PenPanel49"
        Me.PenPanel49.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel49.TabIndex = 179
        '
        'lblPercentR4
        '
        Me.lblPercentR4.BackColor = System.Drawing.Color.White
        Me.lblPercentR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR4.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR4.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR4.Name = "lblPercentR4"
        Me.lblPercentR4.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR4.TabIndex = 156
        Me.lblPercentR4.Text = "%"
        Me.lblPercentR4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL4
        '
        Me.lblPercentL4.BackColor = System.Drawing.Color.White
        Me.lblPercentL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL4.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL4.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL4.Name = "lblPercentL4"
        Me.lblPercentL4.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL4.TabIndex = 154
        Me.lblPercentL4.Text = "100"
        Me.lblPercentL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenPanel40
        '
        Me.PenPanel40.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel40.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel40.Location = New System.Drawing.Point(109, 80)
        Me.PenPanel40.Name = "PenPanel40"
        Me.PenPanel40.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel40.TabIndex = 153
        '
        'PenPanel41
        '
        Me.PenPanel41.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel41.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel41.Location = New System.Drawing.Point(109, 72)
        Me.PenPanel41.Name = "PenPanel41"
        Me.PenPanel41.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel41.TabIndex = 152
        '
        'PenPanel42
        '
        Me.PenPanel42.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel42.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel42.Location = New System.Drawing.Point(109, 64)
        Me.PenPanel42.Name = "PenPanel42"
        Me.PenPanel42.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel42.TabIndex = 151
        '
        'PenPanel43
        '
        Me.PenPanel43.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel43.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel43.Location = New System.Drawing.Point(109, 56)
        Me.PenPanel43.Name = "PenPanel43"
        Me.PenPanel43.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel43.TabIndex = 150
        '
        'PenPanel44
        '
        Me.PenPanel44.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel44.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel44.Location = New System.Drawing.Point(109, 48)
        Me.PenPanel44.Name = "PenPanel44"
        Me.PenPanel44.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel44.TabIndex = 149
        '
        'PenPanel45
        '
        Me.PenPanel45.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel45.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel45.Location = New System.Drawing.Point(109, 40)
        Me.PenPanel45.Name = "PenPanel45"
        Me.PenPanel45.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel45.TabIndex = 148
        '
        'PenPanel46
        '
        Me.PenPanel46.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel46.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel46.Location = New System.Drawing.Point(109, 32)
        Me.PenPanel46.Name = "PenPanel46"
        Me.PenPanel46.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel46.TabIndex = 147
        '
        'PenPanel47
        '
        Me.PenPanel47.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel47.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel47.Location = New System.Drawing.Point(109, 24)
        Me.PenPanel47.Name = "PenPanel47"
        Me.PenPanel47.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel47.TabIndex = 146
        '
        'PenPanel48
        '
        Me.PenPanel48.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel48.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel48.Location = New System.Drawing.Point(109, 16)
        Me.PenPanel48.Name = "PenPanel48"
        Me.PenPanel48.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel48.TabIndex = 145
        '
        'lblValL4
        '
        Me.lblValL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL4.ForeColor = System.Drawing.Color.Green
        Me.lblValL4.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL4.Name = "lblValL4"
        Me.lblValL4.Size = New System.Drawing.Size(62, 15)
        Me.lblValL4.TabIndex = 144
        Me.lblValL4.Text = "Value :"
        Me.lblValL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR4
        '
        Me.lblValR4.BackColor = System.Drawing.Color.White
        Me.lblValR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR4.ForeColor = System.Drawing.Color.Green
        Me.lblValR4.Location = New System.Drawing.Point(61, 38)
        Me.lblValR4.Name = "lblValR4"
        Me.lblValR4.Size = New System.Drawing.Size(45, 15)
        Me.lblValR4.TabIndex = 143
        Me.lblValR4.Text = "100"
        Me.lblValR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL4
        '
        Me.lblMaxL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL4.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL4.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL4.Name = "lblMaxL4"
        Me.lblMaxL4.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL4.TabIndex = 142
        Me.lblMaxL4.Text = "Max :"
        Me.lblMaxL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR4
        '
        Me.lblMaxR4.BackColor = System.Drawing.Color.White
        Me.lblMaxR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR4.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR4.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR4.Name = "lblMaxR4"
        Me.lblMaxR4.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR4.TabIndex = 141
        Me.lblMaxR4.Text = "100"
        Me.lblMaxR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL4
        '
        Me.lblDataL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL4.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL4.Name = "lblDataL4"
        Me.lblDataL4.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL4.TabIndex = 140
        Me.lblDataL4.Text = "Data :"
        Me.lblDataL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR4
        '
        Me.lblDataR4.BackColor = System.Drawing.Color.White
        Me.lblDataR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR4.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR4.Name = "lblDataR4"
        Me.lblDataR4.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR4.TabIndex = 139
        Me.lblDataR4.Text = "AM250"
        Me.lblDataR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen2
        '
        Me.grpPen2.Controls.Add(Me.AxChartPen2)
        Me.grpPen2.Controls.Add(Me.Panel2)
        Me.grpPen2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen2.Location = New System.Drawing.Point(450, 12)
        Me.grpPen2.Name = "grpPen2"
        Me.grpPen2.Size = New System.Drawing.Size(440, 141)
        Me.grpPen2.TabIndex = 115
        Me.grpPen2.TabStop = False
        Me.grpPen2.Text = " Pen2 "
        '
        'AxChartPen2
        '
        Me.AxChartPen2.DataSource = Nothing
        Me.AxChartPen2.Enabled = True
        Me.AxChartPen2.Location = New System.Drawing.Point(166, 19)
        Me.AxChartPen2.Name = "AxChartPen2"
        Me.AxChartPen2.OcxState = CType(resources.GetObject("AxChartPen2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen2.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen2.TabIndex = 112
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdTagInfo2)
        Me.Panel2.Controls.Add(Me.cmdAlarm2)
        Me.Panel2.Controls.Add(Me.lblLowL2)
        Me.Panel2.Controls.Add(Me.lblLowR2)
        Me.Panel2.Controls.Add(Me.lblHighL2)
        Me.Panel2.Controls.Add(Me.lblHighR2)
        Me.Panel2.Controls.Add(Me.cmdSwitch2)
        Me.Panel2.Controls.Add(Me.PenV2)
        Me.Panel2.Controls.Add(Me.Pen29)
        Me.Panel2.Controls.Add(Me.cmdPen2)
        Me.Panel2.Controls.Add(Me.lblPercentR2)
        Me.Panel2.Controls.Add(Me.lblPercentL2)
        Me.Panel2.Controls.Add(Me.Pen20)
        Me.Panel2.Controls.Add(Me.Pen21)
        Me.Panel2.Controls.Add(Me.Pen22)
        Me.Panel2.Controls.Add(Me.Pen23)
        Me.Panel2.Controls.Add(Me.Pen24)
        Me.Panel2.Controls.Add(Me.Pen25)
        Me.Panel2.Controls.Add(Me.Pen26)
        Me.Panel2.Controls.Add(Me.Pen27)
        Me.Panel2.Controls.Add(Me.Pen28)
        Me.Panel2.Controls.Add(Me.lblValL2)
        Me.Panel2.Controls.Add(Me.lblValR2)
        Me.Panel2.Controls.Add(Me.lblMaxL2)
        Me.Panel2.Controls.Add(Me.lblMaxR2)
        Me.Panel2.Controls.Add(Me.lblDataL2)
        Me.Panel2.Controls.Add(Me.lblDataR2)
        Me.Panel2.Location = New System.Drawing.Point(6, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(141, 115)
        Me.Panel2.TabIndex = 111
        '
        'lblLowL2
        '
        Me.lblLowL2.BackColor = System.Drawing.Color.White
        Me.lblLowL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL2.ForeColor = System.Drawing.Color.Green
        Me.lblLowL2.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL2.Name = "lblLowL2"
        Me.lblLowL2.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL2.TabIndex = 209
        Me.lblLowL2.Text = "Lo Alarm :"
        Me.lblLowL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR2
        '
        Me.lblLowR2.BackColor = System.Drawing.Color.White
        Me.lblLowR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR2.ForeColor = System.Drawing.Color.Green
        Me.lblLowR2.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR2.Name = "lblLowR2"
        Me.lblLowR2.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR2.TabIndex = 208
        Me.lblLowR2.Text = "100"
        Me.lblLowR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL2
        '
        Me.lblHighL2.BackColor = System.Drawing.Color.White
        Me.lblHighL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL2.ForeColor = System.Drawing.Color.Green
        Me.lblHighL2.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL2.Name = "lblHighL2"
        Me.lblHighL2.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL2.TabIndex = 207
        Me.lblHighL2.Text = "Hi Alarm :"
        Me.lblHighL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR2
        '
        Me.lblHighR2.BackColor = System.Drawing.Color.White
        Me.lblHighR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR2.ForeColor = System.Drawing.Color.Green
        Me.lblHighR2.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR2.Name = "lblHighR2"
        Me.lblHighR2.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR2.TabIndex = 206
        Me.lblHighR2.Text = "100"
        Me.lblHighR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV2
        '
        Me.PenV2.BackColor = System.Drawing.Color.White
        Me.PenV2.ForeColor = System.Drawing.Color.White
        Me.PenV2.Location = New System.Drawing.Point(123, 2)
        Me.PenV2.Name = "PenV2"
        Me.PenV2.Size = New System.Drawing.Size(1, 87)
        Me.PenV2.TabIndex = 200
        '
        'Pen29
        '
        Me.Pen29.BackColor = System.Drawing.Color.LightGreen
        Me.Pen29.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen29.Location = New System.Drawing.Point(109, 8)
        Me.Pen29.Name = "Pen29"
        Me.Pen29.Size = New System.Drawing.Size(29, 7)
        Me.Pen29.TabIndex = 179
        '
        'lblPercentR2
        '
        Me.lblPercentR2.BackColor = System.Drawing.Color.White
        Me.lblPercentR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR2.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR2.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR2.Name = "lblPercentR2"
        Me.lblPercentR2.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR2.TabIndex = 156
        Me.lblPercentR2.Text = "%"
        Me.lblPercentR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL2
        '
        Me.lblPercentL2.BackColor = System.Drawing.Color.White
        Me.lblPercentL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL2.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL2.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL2.Name = "lblPercentL2"
        Me.lblPercentL2.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL2.TabIndex = 154
        Me.lblPercentL2.Text = "100"
        Me.lblPercentL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen20
        '
        Me.Pen20.BackColor = System.Drawing.Color.LightGreen
        Me.Pen20.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen20.Location = New System.Drawing.Point(109, 80)
        Me.Pen20.Name = "Pen20"
        Me.Pen20.Size = New System.Drawing.Size(29, 7)
        Me.Pen20.TabIndex = 153
        '
        'Pen21
        '
        Me.Pen21.BackColor = System.Drawing.Color.LightGreen
        Me.Pen21.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen21.Location = New System.Drawing.Point(109, 72)
        Me.Pen21.Name = "Pen21"
        Me.Pen21.Size = New System.Drawing.Size(29, 7)
        Me.Pen21.TabIndex = 152
        '
        'Pen22
        '
        Me.Pen22.BackColor = System.Drawing.Color.LightGreen
        Me.Pen22.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen22.Location = New System.Drawing.Point(109, 64)
        Me.Pen22.Name = "Pen22"
        Me.Pen22.Size = New System.Drawing.Size(29, 7)
        Me.Pen22.TabIndex = 151
        '
        'Pen23
        '
        Me.Pen23.BackColor = System.Drawing.Color.LightGreen
        Me.Pen23.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen23.Location = New System.Drawing.Point(109, 56)
        Me.Pen23.Name = "Pen23"
        Me.Pen23.Size = New System.Drawing.Size(29, 7)
        Me.Pen23.TabIndex = 150
        '
        'Pen24
        '
        Me.Pen24.BackColor = System.Drawing.Color.LightGreen
        Me.Pen24.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen24.Location = New System.Drawing.Point(109, 48)
        Me.Pen24.Name = "Pen24"
        Me.Pen24.Size = New System.Drawing.Size(29, 7)
        Me.Pen24.TabIndex = 149
        '
        'Pen25
        '
        Me.Pen25.BackColor = System.Drawing.Color.LightGreen
        Me.Pen25.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen25.Location = New System.Drawing.Point(109, 40)
        Me.Pen25.Name = "Pen25"
        Me.Pen25.Size = New System.Drawing.Size(29, 7)
        Me.Pen25.TabIndex = 148
        '
        'Pen26
        '
        Me.Pen26.BackColor = System.Drawing.Color.LightGreen
        Me.Pen26.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen26.Location = New System.Drawing.Point(109, 32)
        Me.Pen26.Name = "Pen26"
        Me.Pen26.Size = New System.Drawing.Size(29, 7)
        Me.Pen26.TabIndex = 147
        '
        'Pen27
        '
        Me.Pen27.BackColor = System.Drawing.Color.LightGreen
        Me.Pen27.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen27.Location = New System.Drawing.Point(109, 24)
        Me.Pen27.Name = "Pen27"
        Me.Pen27.Size = New System.Drawing.Size(29, 7)
        Me.Pen27.TabIndex = 146
        '
        'Pen28
        '
        Me.Pen28.BackColor = System.Drawing.Color.LightGreen
        Me.Pen28.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen28.Location = New System.Drawing.Point(109, 16)
        Me.Pen28.Name = "Pen28"
        Me.Pen28.Size = New System.Drawing.Size(29, 7)
        Me.Pen28.TabIndex = 145
        '
        'lblValL2
        '
        Me.lblValL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL2.ForeColor = System.Drawing.Color.Green
        Me.lblValL2.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL2.Name = "lblValL2"
        Me.lblValL2.Size = New System.Drawing.Size(62, 15)
        Me.lblValL2.TabIndex = 144
        Me.lblValL2.Text = "Value :"
        Me.lblValL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR2
        '
        Me.lblValR2.BackColor = System.Drawing.Color.White
        Me.lblValR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR2.ForeColor = System.Drawing.Color.Green
        Me.lblValR2.Location = New System.Drawing.Point(61, 38)
        Me.lblValR2.Name = "lblValR2"
        Me.lblValR2.Size = New System.Drawing.Size(45, 15)
        Me.lblValR2.TabIndex = 143
        Me.lblValR2.Text = "100"
        Me.lblValR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL2
        '
        Me.lblMaxL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL2.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL2.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL2.Name = "lblMaxL2"
        Me.lblMaxL2.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL2.TabIndex = 142
        Me.lblMaxL2.Text = "Max :"
        Me.lblMaxL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR2
        '
        Me.lblMaxR2.BackColor = System.Drawing.Color.White
        Me.lblMaxR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR2.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR2.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR2.Name = "lblMaxR2"
        Me.lblMaxR2.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR2.TabIndex = 141
        Me.lblMaxR2.Text = "100"
        Me.lblMaxR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL2
        '
        Me.lblDataL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL2.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL2.Name = "lblDataL2"
        Me.lblDataL2.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL2.TabIndex = 140
        Me.lblDataL2.Text = "Data :"
        Me.lblDataL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataR2
        '
        Me.lblDataR2.BackColor = System.Drawing.Color.White
        Me.lblDataR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataR2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataR2.Location = New System.Drawing.Point(61, 8)
        Me.lblDataR2.Name = "lblDataR2"
        Me.lblDataR2.Size = New System.Drawing.Size(45, 15)
        Me.lblDataR2.TabIndex = 139
        Me.lblDataR2.Text = "AM250"
        Me.lblDataR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen7
        '
        Me.grpPen7.Controls.Add(Me.AxChartPen7)
        Me.grpPen7.Controls.Add(Me.Panel7)
        Me.grpPen7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen7.Location = New System.Drawing.Point(4, 451)
        Me.grpPen7.Name = "grpPen7"
        Me.grpPen7.Size = New System.Drawing.Size(457, 141)
        Me.grpPen7.TabIndex = 114
        Me.grpPen7.TabStop = False
        Me.grpPen7.Text = " Pen7 "
        '
        'AxChartPen7
        '
        Me.AxChartPen7.DataSource = Nothing
        Me.AxChartPen7.Enabled = True
        Me.AxChartPen7.Location = New System.Drawing.Point(168, 16)
        Me.AxChartPen7.Name = "AxChartPen7"
        Me.AxChartPen7.OcxState = CType(resources.GetObject("AxChartPen7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen7.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen7.TabIndex = 110
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.cmdTagInfo7)
        Me.Panel7.Controls.Add(Me.cmdAlarm7)
        Me.Panel7.Controls.Add(Me.lblLowL7)
        Me.Panel7.Controls.Add(Me.lblLowR7)
        Me.Panel7.Controls.Add(Me.lblHighL7)
        Me.Panel7.Controls.Add(Me.lblHighR7)
        Me.Panel7.Controls.Add(Me.cmdSwitch7)
        Me.Panel7.Controls.Add(Me.PenV7)
        Me.Panel7.Controls.Add(Me.Pen79)
        Me.Panel7.Controls.Add(Me.cmdPen7)
        Me.Panel7.Controls.Add(Me.lblPercentR7)
        Me.Panel7.Controls.Add(Me.lblPercentL7)
        Me.Panel7.Controls.Add(Me.Pen70)
        Me.Panel7.Controls.Add(Me.Pen71)
        Me.Panel7.Controls.Add(Me.Pen72)
        Me.Panel7.Controls.Add(Me.Pen73)
        Me.Panel7.Controls.Add(Me.Pen74)
        Me.Panel7.Controls.Add(Me.Pen75)
        Me.Panel7.Controls.Add(Me.Pen76)
        Me.Panel7.Controls.Add(Me.Pen77)
        Me.Panel7.Controls.Add(Me.Pen78)
        Me.Panel7.Controls.Add(Me.lblValL7)
        Me.Panel7.Controls.Add(Me.lblValR7)
        Me.Panel7.Controls.Add(Me.lblMaxL7)
        Me.Panel7.Controls.Add(Me.lblMaxR7)
        Me.Panel7.Controls.Add(Me.lblDataL7)
        Me.Panel7.Controls.Add(Me.lblDataR7)
        Me.Panel7.ForeColor = System.Drawing.Color.Red
        Me.Panel7.Location = New System.Drawing.Point(6, 16)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(146, 115)
        Me.Panel7.TabIndex = 109
        '
        'lblLowL7
        '
        Me.lblLowL7.BackColor = System.Drawing.Color.White
        Me.lblLowL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL7.ForeColor = System.Drawing.Color.Green
        Me.lblLowL7.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL7.Name = "lblLowL7"
        Me.lblLowL7.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL7.TabIndex = 209
        Me.lblLowL7.Text = "Lo Alarm :"
        Me.lblLowL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR7
        '
        Me.lblLowR7.BackColor = System.Drawing.Color.White
        Me.lblLowR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR7.ForeColor = System.Drawing.Color.Green
        Me.lblLowR7.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR7.Name = "lblLowR7"
        Me.lblLowR7.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR7.TabIndex = 208
        Me.lblLowR7.Text = "100"
        Me.lblLowR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL7
        '
        Me.lblHighL7.BackColor = System.Drawing.Color.White
        Me.lblHighL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL7.ForeColor = System.Drawing.Color.Green
        Me.lblHighL7.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL7.Name = "lblHighL7"
        Me.lblHighL7.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL7.TabIndex = 207
        Me.lblHighL7.Text = "Hi Alarm :"
        Me.lblHighL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR7
        '
        Me.lblHighR7.BackColor = System.Drawing.Color.White
        Me.lblHighR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR7.ForeColor = System.Drawing.Color.Green
        Me.lblHighR7.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR7.Name = "lblHighR7"
        Me.lblHighR7.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR7.TabIndex = 206
        Me.lblHighR7.Text = "100"
        Me.lblHighR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV7
        '
        Me.PenV7.BackColor = System.Drawing.Color.White
        Me.PenV7.ForeColor = System.Drawing.Color.White
        Me.PenV7.Location = New System.Drawing.Point(123, 2)
        Me.PenV7.Name = "PenV7"
        Me.PenV7.Size = New System.Drawing.Size(1, 87)
        Me.PenV7.TabIndex = 200
        '
        'Pen79
        '
        Me.Pen79.BackColor = System.Drawing.Color.LightGreen
        Me.Pen79.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen79.Location = New System.Drawing.Point(109, 8)
        Me.Pen79.Name = "Pen79"
        Me.Pen79.Size = New System.Drawing.Size(29, 7)
        Me.Pen79.TabIndex = 178
        '
        'lblPercentR7
        '
        Me.lblPercentR7.BackColor = System.Drawing.Color.White
        Me.lblPercentR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR7.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR7.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR7.Name = "lblPercentR7"
        Me.lblPercentR7.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR7.TabIndex = 175
        Me.lblPercentR7.Text = "%"
        Me.lblPercentR7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL7
        '
        Me.lblPercentL7.BackColor = System.Drawing.Color.White
        Me.lblPercentL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL7.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL7.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL7.Name = "lblPercentL7"
        Me.lblPercentL7.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL7.TabIndex = 174
        Me.lblPercentL7.Text = "100"
        Me.lblPercentL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen70
        '
        Me.Pen70.BackColor = System.Drawing.Color.LightGreen
        Me.Pen70.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen70.Location = New System.Drawing.Point(109, 80)
        Me.Pen70.Name = "Pen70"
        Me.Pen70.Size = New System.Drawing.Size(29, 7)
        Me.Pen70.TabIndex = 173
        '
        'Pen71
        '
        Me.Pen71.BackColor = System.Drawing.Color.LightGreen
        Me.Pen71.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen71.Location = New System.Drawing.Point(109, 72)
        Me.Pen71.Name = "Pen71"
        Me.Pen71.Size = New System.Drawing.Size(29, 7)
        Me.Pen71.TabIndex = 172
        '
        'Pen72
        '
        Me.Pen72.BackColor = System.Drawing.Color.LightGreen
        Me.Pen72.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen72.Location = New System.Drawing.Point(109, 64)
        Me.Pen72.Name = "Pen72"
        Me.Pen72.Size = New System.Drawing.Size(29, 7)
        Me.Pen72.TabIndex = 171
        '
        'Pen73
        '
        Me.Pen73.BackColor = System.Drawing.Color.LightGreen
        Me.Pen73.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen73.Location = New System.Drawing.Point(109, 56)
        Me.Pen73.Name = "Pen73"
        Me.Pen73.Size = New System.Drawing.Size(29, 7)
        Me.Pen73.TabIndex = 170
        '
        'Pen74
        '
        Me.Pen74.BackColor = System.Drawing.Color.LightGreen
        Me.Pen74.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen74.Location = New System.Drawing.Point(109, 48)
        Me.Pen74.Name = "Pen74"
        Me.Pen74.Size = New System.Drawing.Size(29, 7)
        Me.Pen74.TabIndex = 169
    End Sub
End Class
