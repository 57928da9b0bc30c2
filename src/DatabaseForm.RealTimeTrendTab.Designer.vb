Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        '
        'cboHourFrom
        '
        Me.cboHourFrom.Name = "cboHourFrom"
        Me.cboHourFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboHourFrom.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(180, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "~"
        '
        'cboMinFrom
        '
        Me.cboMinFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMinFrom.FormattingEnabled = True
        Me.cboMinFrom.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.cboMinFrom.Location = New System.Drawing.Point(252, 17)
        Me.cboMinFrom.Name = "cboMinFrom"
        Me.cboMinFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboMinFrom.TabIndex = 13
        '
        'cboDayFrom
        '
        Me.cboDayFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDayFrom.FormattingEnabled = True
        Me.cboDayFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDayFrom.Location = New System.Drawing.Point(126, 17)
        Me.cboDayFrom.Name = "cboDayFrom"
        Me.cboDayFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboDayFrom.TabIndex = 9
        '
        'cboMonthFrom
        '
        Me.cboMonthFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonthFrom.FormattingEnabled = True
        Me.cboMonthFrom.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12"})
        Me.cboMonthFrom.Location = New System.Drawing.Point(71, 17)
        Me.cboMonthFrom.Name = "cboMonthFrom"
        Me.cboMonthFrom.Size = New System.Drawing.Size(51, 23)
        Me.cboMonthFrom.TabIndex = 8
        '
        'cboYearFrom
        '
        Me.cboYearFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYearFrom.FormattingEnabled = True
        Me.cboYearFrom.Location = New System.Drawing.Point(6, 17)
        Me.cboYearFrom.Name = "cboYearFrom"
        Me.cboYearFrom.Size = New System.Drawing.Size(61, 23)
        Me.cboYearFrom.TabIndex = 7
        '
        'TabRTTrend
        '
        Me.TabRTTrend.BackColor = System.Drawing.SystemColors.Control
        Me.TabRTTrend.Controls.Add(Me.Label5)
        Me.TabRTTrend.Controls.Add(Me.lblRTStatusII)
        Me.TabRTTrend.Controls.Add(Me.Label4)
        Me.TabRTTrend.Controls.Add(Me.Label3)
        Me.TabRTTrend.Controls.Add(Me.lblRTStatus)
        Me.TabRTTrend.Controls.Add(Me.cmdMainAlarm)
        Me.TabRTTrend.Controls.Add(Me.cmdAudioFile)
        Me.TabRTTrend.Controls.Add(Me.cmdMainSwitch)
        Me.TabRTTrend.Controls.Add(Me.grpPen8)
        Me.TabRTTrend.Controls.Add(Me.grpPen6)
        Me.TabRTTrend.Controls.Add(Me.grpPen4)
        Me.TabRTTrend.Controls.Add(Me.grpPen2)
        Me.TabRTTrend.Controls.Add(Me.grpPen7)
        Me.TabRTTrend.Controls.Add(Me.grpPen5)
        Me.TabRTTrend.Controls.Add(Me.grpPen3)
        Me.TabRTTrend.Controls.Add(Me.grpPen1)
        Me.TabRTTrend.Location = New System.Drawing.Point(4, 22)
        Me.TabRTTrend.Name = "TabRTTrend"
        Me.TabRTTrend.Size = New System.Drawing.Size(1197, 618)
        Me.TabRTTrend.TabIndex = 3
        Me.TabRTTrend.Text = "Realtime Trends"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label5.Location = New System.Drawing.Point(910, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 15)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "Real time alarms"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRTStatusII
        '
        Me.lblRTStatusII.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatusII.Location = New System.Drawing.Point(910, 251)
        Me.lblRTStatusII.Name = "lblRTStatusII"
        Me.lblRTStatusII.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatusII.TabIndex = 130
        Me.lblRTStatusII.Text = "Status : Suspend"
        Me.lblRTStatusII.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label4.Location = New System.Drawing.Point(910, 157)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 15)
        Me.Label4.TabIndex = 129
        Me.Label4.Text = "Open audio files"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label3.Location = New System.Drawing.Point(910, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Real time trends"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRTStatus
        '
        Me.lblRTStatus.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRTStatus.Location = New System.Drawing.Point(910, 86)
        Me.lblRTStatus.Name = "lblRTStatus"
        Me.lblRTStatus.Size = New System.Drawing.Size(101, 15)
        Me.lblRTStatus.TabIndex = 127
        Me.lblRTStatus.Text = "Status : Suspend"
        Me.lblRTStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpPen8
        '
        Me.grpPen8.Controls.Add(Me.AxChartPen8)
        Me.grpPen8.Controls.Add(Me.Panel8)
        Me.grpPen8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen8.Location = New System.Drawing.Point(470, 451)
        Me.grpPen8.Name = "grpPen8"
        Me.grpPen8.Size = New System.Drawing.Size(457, 141)
        Me.grpPen8.TabIndex = 118
        Me.grpPen8.TabStop = False
        Me.grpPen8.Text = " Pen8 "
        '
        'AxChartPen8
        '
        Me.AxChartPen8.DataSource = Nothing
        Me.AxChartPen8.Enabled = True
        Me.AxChartPen8.Location = New System.Drawing.Point(167, 16)
        Me.AxChartPen8.Name = "AxChartPen8"
        Me.AxChartPen8.OcxState = CType(resources.GetObject("AxChartPen8.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen8.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen8.TabIndex = 112
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.cmdTagInfo8)
        Me.Panel8.Controls.Add(Me.cmdAlarm8)
        Me.Panel8.Controls.Add(Me.lblLowL8)
        Me.Panel8.Controls.Add(Me.lblLowR8)
        Me.Panel8.Controls.Add(Me.lblHighL8)
        Me.Panel8.Controls.Add(Me.lblHighR8)
        Me.Panel8.Controls.Add(Me.cmdSwitch8)
        Me.Panel8.Controls.Add(Me.PenV8)
        Me.Panel8.Controls.Add(Me.Pen89)
        Me.Panel8.Controls.Add(Me.cmdPen8)
        Me.Panel8.Controls.Add(Me.lblPercentR8)
        Me.Panel8.Controls.Add(Me.lblPercentL8)
        Me.Panel8.Controls.Add(Me.Pen80)
        Me.Panel8.Controls.Add(Me.Pen81)
        Me.Panel8.Controls.Add(Me.Pen82)
        Me.Panel8.Controls.Add(Me.Pen83)
        Me.Panel8.Controls.Add(Me.Pen84)
        Me.Panel8.Controls.Add(Me.Pen85)
        Me.Panel8.Controls.Add(Me.Pen86)
        Me.Panel8.Controls.Add(Me.Pen87)
        Me.Panel8.Controls.Add(Me.Pen88)
        Me.Panel8.Controls.Add(Me.lblValL8)
        Me.Panel8.Controls.Add(Me.lblValR8)
        Me.Panel8.Controls.Add(Me.lblMaxL8)
        Me.Panel8.Controls.Add(Me.lblMaxR8)
        Me.Panel8.Controls.Add(Me.lblDataL8)
        Me.Panel8.Controls.Add(Me.lblDataR8)
        Me.Panel8.Location = New System.Drawing.Point(6, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(146, 115)
        Me.Panel8.TabIndex = 111
        '
        'lblLowL8
        '
        Me.lblLowL8.BackColor = System.Drawing.Color.White
        Me.lblLowL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL8.ForeColor = System.Drawing.Color.Green
        Me.lblLowL8.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL8.Name = "lblLowL8"
        Me.lblLowL8.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL8.TabIndex = 209
        Me.lblLowL8.Text = "Lo Alarm :"
        Me.lblLowL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR8
        '
        Me.lblLowR8.BackColor = System.Drawing.Color.White
        Me.lblLowR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR8.ForeColor = System.Drawing.Color.Green
        Me.lblLowR8.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR8.Name = "lblLowR8"
        Me.lblLowR8.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR8.TabIndex = 208
        Me.lblLowR8.Text = "100"
        Me.lblLowR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL8
        '
        Me.lblHighL8.BackColor = System.Drawing.Color.White
        Me.lblHighL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL8.ForeColor = System.Drawing.Color.Green
        Me.lblHighL8.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL8.Name = "lblHighL8"
        Me.lblHighL8.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL8.TabIndex = 207
        Me.lblHighL8.Text = "Hi Alarm :"
        Me.lblHighL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR8
        '
        Me.lblHighR8.BackColor = System.Drawing.Color.White
        Me.lblHighR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR8.ForeColor = System.Drawing.Color.Green
        Me.lblHighR8.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR8.Name = "lblHighR8"
        Me.lblHighR8.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR8.TabIndex = 206
        Me.lblHighR8.Text = "100"
        Me.lblHighR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV8
        '
        Me.PenV8.BackColor = System.Drawing.Color.White
        Me.PenV8.ForeColor = System.Drawing.Color.White
        Me.PenV8.Location = New System.Drawing.Point(123, 2)
        Me.PenV8.Name = "VoltagePanel8"
        Me.PenV8.Size = New System.Drawing.Size(1, 87)
        Me.PenV8.TabIndex = 200
        '
        'Pen89
        '
        Me.Pen89.BackColor = System.Drawing.Color.LightGreen
        Me.Pen89.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen89.Location = New System.Drawing.Point(109, 8)
        Me.Pen89.Name = "Pen89"
        Me.Pen89.Size = New System.Drawing.Size(29, 7)
        Me.Pen89.TabIndex = 179
        '
        'lblPercentR8
        '
        Me.lblPercentR8.BackColor = System.Drawing.Color.White
        Me.lblPercentR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR8.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR8.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR8.Name = "lblPercentR8"
        Me.lblPercentR8.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR8.TabIndex = 156
        Me.lblPercentR8.Text = "%"
        Me.lblPercentR8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL8
        '
        Me.lblPercentL8.BackColor = System.Drawing.Color.White
        Me.lblPercentL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL8.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL8.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL8.Name = "lblPercentL8"
        Me.lblPercentL8.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL8.TabIndex = 154
        Me.lblPercentL8.Text = "100"
        Me.lblPercentL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen80
        '
        Me.Pen80.BackColor = System.Drawing.Color.LightGreen
        Me.Pen80.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen80.Location = New System.Drawing.Point(109, 80)
        Me.Pen80.Name = "Pen80"
        Me.Pen80.Size = New System.Drawing.Size(29, 7)
        Me.Pen80.TabIndex = 153
        '
        'Pen81
        '
        Me.Pen81.BackColor = System.Drawing.Color.LightGreen
        Me.Pen81.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen81.Location = New System.Drawing.Point(109, 72)
        Me.Pen81.Name = "Pen81"
        Me.Pen81.Size = New System.Drawing.Size(29, 7)
        Me.Pen81.TabIndex = 152
        '
        'Pen82
        '
        Me.Pen82.BackColor = System.Drawing.Color.LightGreen
        Me.Pen82.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen82.Location = New System.Drawing.Point(109, 64)
        Me.Pen82.Name = "Pen82"
        Me.Pen82.Size = New System.Drawing.Size(29, 7)
        Me.Pen82.TabIndex = 151
        '
        'Pen83
        '
        Me.Pen83.BackColor = System.Drawing.Color.LightGreen
        Me.Pen83.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen83.Location = New System.Drawing.Point(109, 56)
        Me.Pen83.Name = "Pen83"
        Me.Pen83.Size = New System.Drawing.Size(29, 7)
        Me.Pen83.TabIndex = 150
        '
        'Pen84
        '
        Me.Pen84.BackColor = System.Drawing.Color.LightGreen
        Me.Pen84.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen84.Location = New System.Drawing.Point(109, 48)
        Me.Pen84.Name = "Pen84"
        Me.Pen84.Size = New System.Drawing.Size(29, 7)
        Me.Pen84.TabIndex = 149
        '
        'Pen85
        '
        Me.Pen85.BackColor = System.Drawing.Color.LightGreen
        Me.Pen85.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen85.Location = New System.Drawing.Point(109, 40)
        Me.Pen85.Name = "Pen85"
        Me.Pen85.Size = New System.Drawing.Size(29, 7)
        Me.Pen85.TabIndex = 148
        '
        'Pen86
        '
        Me.Pen86.BackColor = System.Drawing.Color.LightGreen
        Me.Pen86.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen86.Location = New System.Drawing.Point(109, 32)
        Me.Pen86.Name = "Pen86"
        Me.Pen86.Size = New System.Drawing.Size(29, 7)
        Me.Pen86.TabIndex = 147
        '
        'Pen87
        '
        Me.Pen87.BackColor = System.Drawing.Color.LightGreen
        Me.Pen87.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen87.Location = New System.Drawing.Point(109, 24)
        Me.Pen87.Name = "Pen87"
        Me.Pen87.Size = New System.Drawing.Size(29, 7)
        Me.Pen87.TabIndex = 146
        '
        'Pen88
        '
        Me.Pen88.BackColor = System.Drawing.Color.LightGreen
        Me.Pen88.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen88.Location = New System.Drawing.Point(109, 16)
        Me.Pen88.Name = "Pen88"
        Me.Pen88.Size = New System.Drawing.Size(29, 7)
        Me.Pen88.TabIndex = 145
        '
        'lblValL8
        '
        Me.lblValL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL8.ForeColor = System.Drawing.Color.Green
        Me.lblValL8.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL8.Name = "lblValL8"
        Me.lblValL8.Size = New System.Drawing.Size(62, 15)
        Me.lblValL8.TabIndex = 144
        Me.lblValL8.Text = "Value :"
        Me.lblValL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR8
        '
        Me.lblValR8.BackColor = System.Drawing.Color.White
        Me.lblValR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR8.ForeColor = System.Drawing.Color.Green
        Me.lblValR8.Location = New System.Drawing.Point(61, 38)
        Me.lblValR8.Name = "lblValR8"
        Me.lblValR8.Size = New System.Drawing.Size(45, 15)
        Me.lblValR8.TabIndex = 143
        Me.lblValR8.Text = "100"
        Me.lblValR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL8
        '
        Me.lblMaxL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL8.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL8.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL8.Name = "lblMaxL8"
        Me.lblMaxL8.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL8.TabIndex = 142
        Me.lblMaxL8.Text = "Max :"
        Me.lblMaxL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR8
        '
        Me.lblMaxR8.BackColor = System.Drawing.Color.White
        Me.lblMaxR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR8.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR8.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR8.Name = "lblMaxR8"
        Me.lblMaxR8.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR8.TabIndex = 141
        Me.lblMaxR8.Text = "100"
        Me.lblMaxR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL8
        '
        Me.lblDataL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL8.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL8.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL8.Name = "lblDataL8"
        Me.lblDataL8.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL8.TabIndex = 140
        Me.lblDataL8.Text = "Data :"
        Me.lblDataL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen6
        '
        Me.grpPen6.Controls.Add(Me.AxChartPen6)
        Me.grpPen6.Controls.Add(Me.Panel6)
        Me.grpPen6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen6.Location = New System.Drawing.Point(470, 304)
        Me.grpPen6.Name = "grpPen6"
        Me.grpPen6.Size = New System.Drawing.Size(457, 141)
        Me.grpPen6.TabIndex = 117
        Me.grpPen6.TabStop = False
        Me.grpPen6.Text = " Pen6 "
        '
        'AxChartPen6
        '
        Me.AxChartPen6.DataSource = Nothing
        Me.AxChartPen6.Enabled = True
        Me.AxChartPen6.Location = New System.Drawing.Point(167, 14)
        Me.AxChartPen6.Name = "AxChartPen6"
        Me.AxChartPen6.OcxState = CType(resources.GetObject("AxChartPen6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen6.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen6.TabIndex = 112
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.cmdTagInfo6)
        Me.Panel6.Controls.Add(Me.cmdAlarm6)
        Me.Panel6.Controls.Add(Me.lblLowL6)
        Me.Panel6.Controls.Add(Me.lblLowR6)
        Me.Panel6.Controls.Add(Me.lblHighL6)
        Me.Panel6.Controls.Add(Me.lblHighR6)
        Me.Panel6.Controls.Add(Me.cmdSwitch6)
        Me.Panel6.Controls.Add(Me.PenV6)
        Me.Panel6.Controls.Add(Me.Pen69)
        Me.Panel6.Controls.Add(Me.cmdPen6)
        Me.Panel6.Controls.Add(Me.lblPercentR6)
        Me.Panel6.Controls.Add(Me.lblPercentL6)
        Me.Panel6.Controls.Add(Me.Pen60)
        Me.Panel6.Controls.Add(Me.Pen61)
        Me.Panel6.Controls.Add(Me.Pen62)
        Me.Panel6.Controls.Add(Me.Pen63)
        Me.Panel6.Controls.Add(Me.Pen64)
        Me.Panel6.Controls.Add(Me.Pen65)
        Me.Panel6.Controls.Add(Me.Pen66)
        Me.Panel6.Controls.Add(Me.Pen67)
        Me.Panel6.Controls.Add(Me.Pen68)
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
        'lblLowL6
        '
        Me.lblLowL6.BackColor = System.Drawing.Color.White
        Me.lblLowL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL6.ForeColor = System.Drawing.Color.Green
        Me.lblLowL6.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL6.Name = "lblLowL6"
        Me.lblLowL6.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL6.TabIndex = 209
        Me.lblLowL6.Text = "Lo Alarm :"
        Me.lblLowL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR6
        '
        Me.lblLowR6.BackColor = System.Drawing.Color.White
        Me.lblLowR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR6.ForeColor = System.Drawing.Color.Green
        Me.lblLowR6.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR6.Name = "lblLowR6"
        Me.lblLowR6.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR6.TabIndex = 208
        Me.lblLowR6.Text = "100"
        Me.lblLowR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'PenV6
        '
        Me.PenV6.BackColor = System.Drawing.Color.White
        Me.PenV6.ForeColor = System.Drawing.Color.White
        Me.PenV6.Location = New System.Drawing.Point(123, 2)
        Me.PenV6.Name = "VoltagePanel6"
        Me.PenV6.Size = New System.Drawing.Size(1, 87)
        Me.PenV6.TabIndex = 200
        '
        'Pen69
        '
        Me.Pen69.BackColor = System.Drawing.Color.LightGreen
        Me.Pen69.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen69.Location = New System.Drawing.Point(109, 8)
        Me.Pen69.Name = "Pen69"
        Me.Pen69.Size = New System.Drawing.Size(29, 7)
        Me.Pen69.TabIndex = 179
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
        'Pen60
        '
        Me.Pen60.BackColor = System.Drawing.Color.LightGreen
        Me.Pen60.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen60.Location = New System.Drawing.Point(109, 80)
        Me.Pen60.Name = "Pen60"
        Me.Pen60.Size = New System.Drawing.Size(29, 7)
        Me.Pen60.TabIndex = 153
        '
        'Pen61
        '
        Me.Pen61.BackColor = System.Drawing.Color.LightGreen
        Me.Pen61.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen61.Location = New System.Drawing.Point(109, 72)
        Me.Pen61.Name = "Pen61"
        Me.Pen61.Size = New System.Drawing.Size(29, 7)
        Me.Pen61.TabIndex = 152
        '
        'Pen62
        '
        Me.Pen62.BackColor = System.Drawing.Color.LightGreen
        Me.Pen62.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen62.Location = New System.Drawing.Point(109, 64)
        Me.Pen62.Name = "Pen62"
        Me.Pen62.Size = New System.Drawing.Size(29, 7)
        Me.Pen62.TabIndex = 151
        '
        'Pen63
        '
        Me.Pen63.BackColor = System.Drawing.Color.LightGreen
        Me.Pen63.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen63.Location = New System.Drawing.Point(109, 56)
        Me.Pen63.Name = "Pen63"
        Me.Pen63.Size = New System.Drawing.Size(29, 7)
        Me.Pen63.TabIndex = 150
        '
        'Pen64
        '
        Me.Pen64.BackColor = System.Drawing.Color.LightGreen
        Me.Pen64.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen64.Location = New System.Drawing.Point(109, 48)
        Me.Pen64.Name = "Pen64"
        Me.Pen64.Size = New System.Drawing.Size(29, 7)
        Me.Pen64.TabIndex = 149
        '
        'Pen65
        '
        Me.Pen65.BackColor = System.Drawing.Color.LightGreen
        Me.Pen65.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen65.Location = New System.Drawing.Point(109, 40)
        Me.Pen65.Name = "Pen65"
        Me.Pen65.Size = New System.Drawing.Size(29, 7)
        Me.Pen65.TabIndex = 148
        '
        'Pen66
        '
        Me.Pen66.BackColor = System.Drawing.Color.LightGreen
        Me.Pen66.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen66.Location = New System.Drawing.Point(109, 32)
        Me.Pen66.Name = "Pen66"
        Me.Pen66.Size = New System.Drawing.Size(29, 7)
        Me.Pen66.TabIndex = 147
        '
        'Pen67
        '
        Me.Pen67.BackColor = System.Drawing.Color.LightGreen
        Me.Pen67.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen67.Location = New System.Drawing.Point(109, 24)
        Me.Pen67.Name = "Pen67"
        Me.Pen67.Size = New System.Drawing.Size(29, 7)
        Me.Pen67.TabIndex = 146
        '
        'Pen68
        '
        Me.Pen68.BackColor = System.Drawing.Color.LightGreen
        Me.Pen68.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen68.Location = New System.Drawing.Point(109, 16)
        Me.Pen68.Name = "Pen68"
        Me.Pen68.Size = New System.Drawing.Size(29, 7)
        Me.Pen68.TabIndex = 145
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
        'grpPen4
        '
        Me.grpPen4.Controls.Add(Me.AxChartPen4)
        Me.grpPen4.Controls.Add(Me.Panel4)
        Me.grpPen4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen4.Location = New System.Drawing.Point(470, 157)
        Me.grpPen4.Name = "grpPen4"
        Me.grpPen4.Size = New System.Drawing.Size(457, 141)
        Me.grpPen4.TabIndex = 116
        Me.grpPen4.TabStop = False
        Me.grpPen4.Text = " Pen4 "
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
        Me.Panel4.Controls.Add(Me.lblLowL4)
        Me.Panel4.Controls.Add(Me.lblLowR4)
        Me.Panel4.Controls.Add(Me.lblHighL4)
        Me.Panel4.Controls.Add(Me.lblHighR4)
        Me.Panel4.Controls.Add(Me.cmdSwitch4)
        Me.Panel4.Controls.Add(Me.PenV4)
        Me.Panel4.Controls.Add(Me.Pen49)
        Me.Panel4.Controls.Add(Me.cmdPen4)
        Me.Panel4.Controls.Add(Me.lblPercentR4)
        Me.Panel4.Controls.Add(Me.lblPercentL4)
        Me.Panel4.Controls.Add(Me.Pen40)
        Me.Panel4.Controls.Add(Me.Pen41)
        Me.Panel4.Controls.Add(Me.Pen42)
        Me.Panel4.Controls.Add(Me.Pen43)
        Me.Panel4.Controls.Add(Me.Pen44)
        Me.Panel4.Controls.Add(Me.Pen45)
        Me.Panel4.Controls.Add(Me.Pen46)
        Me.Panel4.Controls.Add(Me.Pen47)
        Me.Panel4.Controls.Add(Me.Pen48)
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
        'lblLowL4
        '
        Me.lblLowL4.BackColor = System.Drawing.Color.White
        Me.lblLowL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL4.ForeColor = System.Drawing.Color.Green
        Me.lblLowL4.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL4.Name = "lblLowL4"
        Me.lblLowL4.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL4.TabIndex = 209
        Me.lblLowL4.Text = "Lo Alarm :"
        Me.lblLowL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR4
        '
        Me.lblLowR4.BackColor = System.Drawing.Color.White
        Me.lblLowR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR4.ForeColor = System.Drawing.Color.Green
        Me.lblLowR4.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR4.Name = "lblLowR4"
        Me.lblLowR4.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR4.TabIndex = 208
        Me.lblLowR4.Text = "100"
        Me.lblLowR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'PenV4
        '
        Me.PenV4.BackColor = System.Drawing.Color.White
        Me.PenV4.ForeColor = System.Drawing.Color.White
        Me.PenV4.Location = New System.Drawing.Point(123, 2)
        Me.PenV4.Name = "VoltagePanel4"
        Me.PenV4.Size = New System.Drawing.Size(1, 87)
        Me.PenV4.TabIndex = 200
        '
        'Pen49
        '
        Me.Pen49.BackColor = System.Drawing.Color.LightGreen
        Me.Pen49.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen49.Location = New System.Drawing.Point(109, 8)
        Me.Pen49.Name = "Pen49"
        Me.Pen49.Size = New System.Drawing.Size(29, 7)
        Me.Pen49.TabIndex = 179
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
        'Pen40
        '
        Me.Pen40.BackColor = System.Drawing.Color.LightGreen
        Me.Pen40.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen40.Location = New System.Drawing.Point(109, 80)
        Me.Pen40.Name = "Pen40"
        Me.Pen40.Size = New System.Drawing.Size(29, 7)
        Me.Pen40.TabIndex = 153
        '
        'Pen41
        '
        Me.Pen41.BackColor = System.Drawing.Color.LightGreen
        Me.Pen41.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen41.Location = New System.Drawing.Point(109, 72)
        Me.Pen41.Name = "Pen41"
        Me.Pen41.Size = New System.Drawing.Size(29, 7)
        Me.Pen41.TabIndex = 152
        '
        'Pen42
        '
        Me.Pen42.BackColor = System.Drawing.Color.LightGreen
        Me.Pen42.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen42.Location = New System.Drawing.Point(109, 64)
        Me.Pen42.Name = "Pen42"
        Me.Pen42.Size = New System.Drawing.Size(29, 7)
        Me.Pen42.TabIndex = 151
        '
        'Pen43
        '
        Me.Pen43.BackColor = System.Drawing.Color.LightGreen
        Me.Pen43.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen43.Location = New System.Drawing.Point(109, 56)
        Me.Pen43.Name = "Pen43"
        Me.Pen43.Size = New System.Drawing.Size(29, 7)
        Me.Pen43.TabIndex = 150
        '
        'Pen44
        '
        Me.Pen44.BackColor = System.Drawing.Color.LightGreen
        Me.Pen44.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen44.Location = New System.Drawing.Point(109, 48)
        Me.Pen44.Name = "Pen44"
        Me.Pen44.Size = New System.Drawing.Size(29, 7)
        Me.Pen44.TabIndex = 149
        '
        'Pen45
        '
        Me.Pen45.BackColor = System.Drawing.Color.LightGreen
        Me.Pen45.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen45.Location = New System.Drawing.Point(109, 40)
        Me.Pen45.Name = "Pen45"
        Me.Pen45.Size = New System.Drawing.Size(29, 7)
        Me.Pen45.TabIndex = 148
        '
        'Pen46
        '
        Me.Pen46.BackColor = System.Drawing.Color.LightGreen
        Me.Pen46.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen46.Location = New System.Drawing.Point(109, 32)
        Me.Pen46.Name = "Pen46"
        Me.Pen46.Size = New System.Drawing.Size(29, 7)
        Me.Pen46.TabIndex = 147
        '
        'Pen47
        '
        Me.Pen47.BackColor = System.Drawing.Color.LightGreen
        Me.Pen47.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen47.Location = New System.Drawing.Point(109, 24)
        Me.Pen47.Name = "Pen47"
        Me.Pen47.Size = New System.Drawing.Size(29, 7)
        Me.Pen47.TabIndex = 146
        '
        'Pen48
        '
        Me.Pen48.BackColor = System.Drawing.Color.LightGreen
        Me.Pen48.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen48.Location = New System.Drawing.Point(109, 16)
        Me.Pen48.Name = "Pen48"
        Me.Pen48.Size = New System.Drawing.Size(29, 7)
        Me.Pen48.TabIndex = 145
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
    End Sub

End Class
