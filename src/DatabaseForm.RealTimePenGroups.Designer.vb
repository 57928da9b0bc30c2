Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        Me.AxChartPen2.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen2.TabIndex = 112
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
        '
        'Pen75
        '
        Me.Pen75.BackColor = System.Drawing.Color.LightGreen
        Me.Pen75.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen75.Location = New System.Drawing.Point(109, 40)
        Me.Pen75.Name = "Pen75"
        Me.Pen75.Size = New System.Drawing.Size(29, 7)
        Me.Pen75.TabIndex = 168
        '
        'Pen76
        '
        Me.Pen76.BackColor = System.Drawing.Color.LightGreen
        Me.Pen76.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen76.Location = New System.Drawing.Point(109, 32)
        Me.Pen76.Name = "Pen76"
        Me.Pen76.Size = New System.Drawing.Size(29, 7)
        Me.Pen76.TabIndex = 167
        '
        'Pen77
        '
        Me.Pen77.BackColor = System.Drawing.Color.LightGreen
        Me.Pen77.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen77.Location = New System.Drawing.Point(109, 24)
        Me.Pen77.Name = "Pen77"
        Me.Pen77.Size = New System.Drawing.Size(29, 7)
        Me.Pen77.TabIndex = 166
        '
        'Pen78
        '
        Me.Pen78.BackColor = System.Drawing.Color.LightGreen
        Me.Pen78.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen78.Location = New System.Drawing.Point(109, 16)
        Me.Pen78.Name = "Pen78"
        Me.Pen78.Size = New System.Drawing.Size(29, 7)
        Me.Pen78.TabIndex = 165
        '
        'lblValL7
        '
        Me.lblValL7.BackColor = System.Drawing.Color.White
        Me.lblValL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL7.ForeColor = System.Drawing.Color.Green
        Me.lblValL7.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL7.Name = "lblValL7"
        Me.lblValL7.Size = New System.Drawing.Size(62, 15)
        Me.lblValL7.TabIndex = 144
        Me.lblValL7.Text = "Value :"
        Me.lblValL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR7
        '
        Me.lblValR7.BackColor = System.Drawing.Color.White
        Me.lblValR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR7.ForeColor = System.Drawing.Color.Green
        Me.lblValR7.Location = New System.Drawing.Point(61, 38)
        Me.lblValR7.Name = "lblValR7"
        Me.lblValR7.Size = New System.Drawing.Size(45, 15)
        Me.lblValR7.TabIndex = 143
        Me.lblValR7.Text = "100"
        Me.lblValR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL7
        '
        Me.lblMaxL7.BackColor = System.Drawing.Color.White
        Me.lblMaxL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL7.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL7.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL7.Name = "lblMaxL7"
        Me.lblMaxL7.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL7.TabIndex = 142
        Me.lblMaxL7.Text = "Max :"
        Me.lblMaxL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR7
        '
        Me.lblMaxR7.BackColor = System.Drawing.Color.White
        Me.lblMaxR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR7.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR7.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR7.Name = "lblMaxR7"
        Me.lblMaxR7.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR7.TabIndex = 141
        Me.lblMaxR7.Text = "100"
        Me.lblMaxR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL7
        '
        Me.lblDataL7.BackColor = System.Drawing.Color.White
        Me.lblDataL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL7.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL7.Name = "lblDataL7"
        Me.lblDataL7.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL7.TabIndex = 140
        Me.lblDataL7.Text = "Data :"
        Me.lblDataL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen5
        '
        Me.grpPen5.Controls.Add(Me.AxChartPen5)
        Me.grpPen5.Controls.Add(Me.Panel5)
        Me.grpPen5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen5.Location = New System.Drawing.Point(4, 304)
        Me.grpPen5.Name = "grpPen5"
        Me.grpPen5.Size = New System.Drawing.Size(457, 141)
        Me.grpPen5.TabIndex = 113
        Me.grpPen5.TabStop = False
        Me.grpPen5.Text = " Pen5 "
        '
        'AxChartPen5
        '
        Me.AxChartPen5.DataSource = Nothing
        Me.AxChartPen5.Enabled = True
        Me.AxChartPen5.Location = New System.Drawing.Point(167, 16)
        Me.AxChartPen5.Name = "AxChartPen5"
        Me.AxChartPen5.OcxState = CType(resources.GetObject("AxChartPen5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen5.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen5.TabIndex = 110
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.cmdTagInfo5)
        Me.Panel5.Controls.Add(Me.cmdAlarm5)
        Me.Panel5.Controls.Add(Me.lblLowL5)
        Me.Panel5.Controls.Add(Me.lblLowR5)
        Me.Panel5.Controls.Add(Me.lblHighL5)
        Me.Panel5.Controls.Add(Me.lblHighR5)
        Me.Panel5.Controls.Add(Me.cmdSwitch5)
        Me.Panel5.Controls.Add(Me.PenV5)
        Me.Panel5.Controls.Add(Me.Pen59)
        Me.Panel5.Controls.Add(Me.cmdPen5)
        Me.Panel5.Controls.Add(Me.lblPercentR5)
        Me.Panel5.Controls.Add(Me.lblPercentL5)
        Me.Panel5.Controls.Add(Me.Pen50)
        Me.Panel5.Controls.Add(Me.Pen51)
        Me.Panel5.Controls.Add(Me.Pen52)
        Me.Panel5.Controls.Add(Me.Pen53)
        Me.Panel5.Controls.Add(Me.Pen54)
        Me.Panel5.Controls.Add(Me.Pen55)
        Me.Panel5.Controls.Add(Me.Pen56)
        Me.Panel5.Controls.Add(Me.Pen57)
        Me.Panel5.Controls.Add(Me.Pen58)
        Me.Panel5.Controls.Add(Me.lblValL5)
        Me.Panel5.Controls.Add(Me.lblValR5)
        Me.Panel5.Controls.Add(Me.lblMaxL5)
        Me.Panel5.Controls.Add(Me.lblMaxR5)
        Me.Panel5.Controls.Add(Me.lblDataL5)
        Me.Panel5.Controls.Add(Me.lblDataR5)
        Me.Panel5.ForeColor = System.Drawing.Color.Red
        Me.Panel5.Location = New System.Drawing.Point(6, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(146, 115)
        Me.Panel5.TabIndex = 109
        '
        'lblLowL5
        '
        Me.lblLowL5.BackColor = System.Drawing.Color.White
        Me.lblLowL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL5.ForeColor = System.Drawing.Color.Green
        Me.lblLowL5.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL5.Name = "lblLowL5"
        Me.lblLowL5.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL5.TabIndex = 209
        Me.lblLowL5.Text = "Lo Alarm :"
        Me.lblLowL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR5
        '
        Me.lblLowR5.BackColor = System.Drawing.Color.White
        Me.lblLowR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR5.ForeColor = System.Drawing.Color.Green
        Me.lblLowR5.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR5.Name = "lblLowR5"
        Me.lblLowR5.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR5.TabIndex = 208
        Me.lblLowR5.Text = "100"
        Me.lblLowR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL5
        '
        Me.lblHighL5.BackColor = System.Drawing.Color.White
        Me.lblHighL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL5.ForeColor = System.Drawing.Color.Green
        Me.lblHighL5.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL5.Name = "lblHighL5"
        Me.lblHighL5.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL5.TabIndex = 207
        Me.lblHighL5.Text = "Hi Alarm :"
        Me.lblHighL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR5
        '
        Me.lblHighR5.BackColor = System.Drawing.Color.White
        Me.lblHighR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR5.ForeColor = System.Drawing.Color.Green
        Me.lblHighR5.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR5.Name = "lblHighR5"
        Me.lblHighR5.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR5.TabIndex = 206
        Me.lblHighR5.Text = "100"
        Me.lblHighR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV5
        '
        Me.PenV5.BackColor = System.Drawing.Color.White
        Me.PenV5.ForeColor = System.Drawing.Color.White
        Me.PenV5.Location = New System.Drawing.Point(123, 2)
        Me.PenV5.Name = "PenV5"
        Me.PenV5.Size = New System.Drawing.Size(1, 87)
        Me.PenV5.TabIndex = 200
        '
        'Pen59
        '
        Me.Pen59.BackColor = System.Drawing.Color.LightGreen
        Me.Pen59.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen59.Location = New System.Drawing.Point(109, 8)
        Me.Pen59.Name = "Pen59"
        Me.Pen59.Size = New System.Drawing.Size(29, 7)
        Me.Pen59.TabIndex = 178
        '
        'lblPercentR5
        '
        Me.lblPercentR5.BackColor = System.Drawing.Color.White
        Me.lblPercentR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR5.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR5.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR5.Name = "lblPercentR5"
        Me.lblPercentR5.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR5.TabIndex = 175
        Me.lblPercentR5.Text = "%"
        Me.lblPercentR5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL5
        '
        Me.lblPercentL5.BackColor = System.Drawing.Color.White
        Me.lblPercentL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL5.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL5.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL5.Name = "lblPercentL5"
        Me.lblPercentL5.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL5.TabIndex = 174
        Me.lblPercentL5.Text = "100"
        Me.lblPercentL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen50
        '
        Me.Pen50.BackColor = System.Drawing.Color.LightGreen
        Me.Pen50.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen50.Location = New System.Drawing.Point(109, 80)
        Me.Pen50.Name = "Pen50"
        Me.Pen50.Size = New System.Drawing.Size(29, 7)
        Me.Pen50.TabIndex = 173
        '
        'Pen51
        '
        Me.Pen51.BackColor = System.Drawing.Color.LightGreen
        Me.Pen51.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen51.Location = New System.Drawing.Point(109, 72)
        Me.Pen51.Name = "Pen51"
        Me.Pen51.Size = New System.Drawing.Size(29, 7)
        Me.Pen51.TabIndex = 172
        '
        'Pen52
        '
        Me.Pen52.BackColor = System.Drawing.Color.LightGreen
        Me.Pen52.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen52.Location = New System.Drawing.Point(109, 64)
        Me.Pen52.Name = "Pen52"
        Me.Pen52.Size = New System.Drawing.Size(29, 7)
        Me.Pen52.TabIndex = 171
        '
        'Pen53
        '
        Me.Pen53.BackColor = System.Drawing.Color.LightGreen
        Me.Pen53.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen53.Location = New System.Drawing.Point(109, 56)
        Me.Pen53.Name = "Pen53"
        Me.Pen53.Size = New System.Drawing.Size(29, 7)
        Me.Pen53.TabIndex = 170
        '
        'Pen54
        '
        Me.Pen54.BackColor = System.Drawing.Color.LightGreen
        Me.Pen54.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen54.Location = New System.Drawing.Point(109, 48)
        Me.Pen54.Name = "Pen54"
        Me.Pen54.Size = New System.Drawing.Size(29, 7)
        Me.Pen54.TabIndex = 169
        '
        'Pen55
        '
        Me.Pen55.BackColor = System.Drawing.Color.LightGreen
        Me.Pen55.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen55.Location = New System.Drawing.Point(109, 40)
        Me.Pen55.Name = "Pen55"
        Me.Pen55.Size = New System.Drawing.Size(29, 7)
        Me.Pen55.TabIndex = 168
        '
        'Pen56
        '
        Me.Pen56.BackColor = System.Drawing.Color.LightGreen
        Me.Pen56.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen56.Location = New System.Drawing.Point(109, 32)
        Me.Pen56.Name = "Pen56"
        Me.Pen56.Size = New System.Drawing.Size(29, 7)
        Me.Pen56.TabIndex = 167
        '
        'Pen57
        '
        Me.Pen57.BackColor = System.Drawing.Color.LightGreen
        Me.Pen57.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen57.Location = New System.Drawing.Point(109, 24)
        Me.Pen57.Name = "Pen57"
        Me.Pen57.Size = New System.Drawing.Size(29, 7)
        Me.Pen57.TabIndex = 166
        '
        'Pen58
        '
        Me.Pen58.BackColor = System.Drawing.Color.LightGreen
        Me.Pen58.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen58.Location = New System.Drawing.Point(109, 16)
        Me.Pen58.Name = "Pen58"
        Me.Pen58.Size = New System.Drawing.Size(29, 7)
        Me.Pen58.TabIndex = 165
        '
        'lblValL5
        '
        Me.lblValL5.BackColor = System.Drawing.Color.White
        Me.lblValL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL5.ForeColor = System.Drawing.Color.Green
        Me.lblValL5.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL5.Name = "lblValL5"
        Me.lblValL5.Size = New System.Drawing.Size(62, 15)
        Me.lblValL5.TabIndex = 144
        Me.lblValL5.Text = "Value :"
        Me.lblValL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR5
        '
        Me.lblValR5.BackColor = System.Drawing.Color.White
        Me.lblValR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR5.ForeColor = System.Drawing.Color.Green
        Me.lblValR5.Location = New System.Drawing.Point(61, 38)
        Me.lblValR5.Name = "lblValR5"
        Me.lblValR5.Size = New System.Drawing.Size(45, 15)
        Me.lblValR5.TabIndex = 143
        Me.lblValR5.Text = "100"
        Me.lblValR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL5
        '
        Me.lblMaxL5.BackColor = System.Drawing.Color.White
        Me.lblMaxL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL5.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL5.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL5.Name = "lblMaxL5"
        Me.lblMaxL5.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL5.TabIndex = 142
        Me.lblMaxL5.Text = "Max :"
        Me.lblMaxL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR5
        '
        Me.lblMaxR5.BackColor = System.Drawing.Color.White
        Me.lblMaxR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR5.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR5.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR5.Name = "lblMaxR5"
        Me.lblMaxR5.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR5.TabIndex = 141
        Me.lblMaxR5.Text = "100"
        Me.lblMaxR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL5
        '
        Me.lblDataL5.BackColor = System.Drawing.Color.White
        Me.lblDataL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL5.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL5.Name = "lblDataL5"
        Me.lblDataL5.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL5.TabIndex = 140
        Me.lblDataL5.Text = "Data :"
        Me.lblDataL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen3
        '
        Me.grpPen3.Controls.Add(Me.AxChartPen3)
        Me.grpPen3.Controls.Add(Me.Panel3)
        Me.grpPen3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen3.Location = New System.Drawing.Point(4, 157)
        Me.grpPen3.Name = "grpPen3"
        Me.grpPen3.Size = New System.Drawing.Size(457, 141)
        Me.grpPen3.TabIndex = 112
        Me.grpPen3.TabStop = False
        Me.grpPen3.Text = " Pen3 "
        '
        'AxChartPen3
        '
        Me.AxChartPen3.DataSource = Nothing
        Me.AxChartPen3.Enabled = True
        Me.AxChartPen3.Location = New System.Drawing.Point(167, 21)
        Me.AxChartPen3.Name = "AxChartPen3"
        Me.AxChartPen3.OcxState = CType(resources.GetObject("AxChartPen3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen3.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen3.TabIndex = 110
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.cmdTagInfo3)
        Me.Panel3.Controls.Add(Me.cmdAlarm3)
        Me.Panel3.Controls.Add(Me.lblLowL3)
        Me.Panel3.Controls.Add(Me.lblLowR3)
        Me.Panel3.Controls.Add(Me.lblHighL3)
        Me.Panel3.Controls.Add(Me.lblHighR3)
        Me.Panel3.Controls.Add(Me.cmdSwitch3)
        Me.Panel3.Controls.Add(Me.PenV3)
        Me.Panel3.Controls.Add(Me.PenPanel39)
        Me.Panel3.Controls.Add(Me.PenPanel30)
        Me.Panel3.Controls.Add(Me.PenPanel31)
        Me.Panel3.Controls.Add(Me.PenPanel32)
        Me.Panel3.Controls.Add(Me.PenPanel33)
        Me.Panel3.Controls.Add(Me.PenPanel34)
        Me.Panel3.Controls.Add(Me.PenPanel35)
        Me.Panel3.Controls.Add(Me.PenPanel36)
        Me.Panel3.Controls.Add(Me.PenPanel37)
        Me.Panel3.Controls.Add(Me.PenPanel38)
        Me.Panel3.Controls.Add(Me.cmdPen3)
        Me.Panel3.Controls.Add(Me.lblPercentR3)
        Me.Panel3.Controls.Add(Me.lblPercentL3)
        Me.Panel3.Controls.Add(Me.lblValL3)
        Me.Panel3.Controls.Add(Me.lblValR3)
        Me.Panel3.Controls.Add(Me.lblMaxL3)
        Me.Panel3.Controls.Add(Me.lblMaxR3)
        Me.Panel3.Controls.Add(Me.lblDataL3)
        Me.Panel3.Controls.Add(Me.lblDataR3)
        Me.Panel3.ForeColor = System.Drawing.Color.Red
        Me.Panel3.Location = New System.Drawing.Point(6, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(146, 115)
        Me.Panel3.TabIndex = 109
        '
        'lblLowL3
        '
        Me.lblLowL3.BackColor = System.Drawing.Color.White
        Me.lblLowL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL3.ForeColor = System.Drawing.Color.Green
        Me.lblLowL3.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL3.Name = "lblLowL3"
        Me.lblLowL3.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL3.TabIndex = 209
        Me.lblLowL3.Text = "Lo Alarm :"
        Me.lblLowL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR3
        '
        Me.lblLowR3.BackColor = System.Drawing.Color.White
        Me.lblLowR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR3.ForeColor = System.Drawing.Color.Green
        Me.lblLowR3.Location = New System.Drawing.Point(61, 68)
        Me.lblLowR3.Name = "lblLowR3"
        Me.lblLowR3.Size = New System.Drawing.Size(45, 15)
        Me.lblLowR3.TabIndex = 208
        Me.lblLowR3.Text = "100"
        Me.lblLowR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL3
        '
        Me.lblHighL3.BackColor = System.Drawing.Color.White
        Me.lblHighL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL3.ForeColor = System.Drawing.Color.Green
        Me.lblHighL3.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL3.Name = "lblHighL3"
        Me.lblHighL3.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL3.TabIndex = 207
        Me.lblHighL3.Text = "Hi Alarm :"
        Me.lblHighL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR3
        '
        Me.lblHighR3.BackColor = System.Drawing.Color.White
        Me.lblHighR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR3.ForeColor = System.Drawing.Color.Green
        Me.lblHighR3.Location = New System.Drawing.Point(61, 53)
        Me.lblHighR3.Name = "lblHighR3"
        Me.lblHighR3.Size = New System.Drawing.Size(45, 15)
        Me.lblHighR3.TabIndex = 206
        Me.lblHighR3.Text = "100"
        Me.lblHighR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV3
        '
        Me.PenV3.BackColor = System.Drawing.Color.White
        Me.PenV3.ForeColor = System.Drawing.Color.White
        Me.PenV3.Location = New System.Drawing.Point(123, 2)
        Me.PenV3.Name = "PenV3"
        Me.PenV3.Size = New System.Drawing.Size(1, 87)
        Me.PenV3.TabIndex = 199
        '
        'PenPanel39
        '
        Me.PenPanel39.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel39.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel39.Location = New System.Drawing.Point(109, 8)
        Me.PenPanel39.Name = "Pen39"
        Me.PenPanel39.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel39.TabIndex = 198
        '
        'PenPanel30
        '
        Me.PenPanel30.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel30.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel30.Location = New System.Drawing.Point(109, 80)
        Me.PenPanel30.Name = "Pen30"
        Me.PenPanel30.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel30.TabIndex = 197
        '
        'PenPanel31
        '
        Me.PenPanel31.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel31.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel31.Location = New System.Drawing.Point(109, 72)
        Me.PenPanel31.Name = "Pen31"
        Me.PenPanel31.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel31.TabIndex = 196
        '
        'PenPanel32
        '
        Me.PenPanel32.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel32.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel32.Location = New System.Drawing.Point(109, 64)
        Me.PenPanel32.Name = "Pen32"
        Me.PenPanel32.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel32.TabIndex = 195
        '
        'PenPanel33
        '
        Me.PenPanel33.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel33.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel33.Location = New System.Drawing.Point(109, 56)
        Me.PenPanel33.Name = "Pen33"
        Me.PenPanel33.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel33.TabIndex = 194
        '
        'PenPanel34
        '
        Me.PenPanel34.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel34.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel34.Location = New System.Drawing.Point(109, 48)
        Me.PenPanel34.Name = "Pen34"
        Me.PenPanel34.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel34.TabIndex = 193
        '
        'PenPanel35
        '
        Me.PenPanel35.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel35.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel35.Location = New System.Drawing.Point(109, 40)
        Me.PenPanel35.Name = "Pen35"
        Me.PenPanel35.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel35.TabIndex = 192
        '
        'PenPanel36
        '
        Me.PenPanel36.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel36.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel36.Location = New System.Drawing.Point(109, 32)
        Me.PenPanel36.Name = "Pen36"
        Me.PenPanel36.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel36.TabIndex = 191
        '
        'PenPanel37
        '
        Me.PenPanel37.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel37.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel37.Location = New System.Drawing.Point(109, 24)
        Me.PenPanel37.Name = "Pen37"
        Me.PenPanel37.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel37.TabIndex = 190
        '
        'PenPanel38
        '
        Me.PenPanel38.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel38.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel38.Location = New System.Drawing.Point(109, 16)
        Me.PenPanel38.Name = "Pen38"
        Me.PenPanel38.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel38.TabIndex = 189
        '
        'lblPercentR3
        '
        Me.lblPercentR3.BackColor = System.Drawing.Color.White
        Me.lblPercentR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR3.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR3.Location = New System.Drawing.Point(126, 92)
        Me.lblPercentR3.Name = "lblPercentR3"
        Me.lblPercentR3.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR3.TabIndex = 175
        Me.lblPercentR3.Text = "%"
        Me.lblPercentR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL3
        '
        Me.lblPercentL3.BackColor = System.Drawing.Color.White
    End Sub

End Class
