Option Strict Off
Option Explicit On
Partial Public Class DatabaseForm3
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm3))
		'
		'Pen75
		'
		Pen75.BackColor = System.Drawing.Color.LightGreen
		Pen75.ForeColor = System.Drawing.Color.LightGreen
		Pen75.Location = New System.Drawing.Point(109, 40)
		Pen75.Name = "Pen75"
		Pen75.Size = New System.Drawing.Size(29, 7)
		Pen75.TabIndex = 168
		'
		'Pen76
		'
		Pen76.BackColor = System.Drawing.Color.LightGreen
		Pen76.ForeColor = System.Drawing.Color.LightGreen
		Pen76.Location = New System.Drawing.Point(109, 32)
		Pen76.Name = "Pen76"
		Pen76.Size = New System.Drawing.Size(29, 7)
		Pen76.TabIndex = 167
		'
		'Pen77
		'
		Pen77.BackColor = System.Drawing.Color.LightGreen
		Pen77.ForeColor = System.Drawing.Color.LightGreen
		Pen77.Location = New System.Drawing.Point(109, 24)
		Pen77.Name = "Pen77"
		Pen77.Size = New System.Drawing.Size(29, 7)
		Pen77.TabIndex = 166
		'
		'Pen78
		'
		Pen78.BackColor = System.Drawing.Color.LightGreen
		Pen78.ForeColor = System.Drawing.Color.LightGreen
		Pen78.Location = New System.Drawing.Point(109, 16)
		Pen78.Name = "Pen78"
		Pen78.Size = New System.Drawing.Size(29, 7)
		Pen78.TabIndex = 165
		'
		'lblValL7
		'
		lblValL7.BackColor = System.Drawing.Color.White
		lblValL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL7.ForeColor = System.Drawing.Color.Green
		lblValL7.Location = New System.Drawing.Point(- 2, 38)
		lblValL7.Name = "lblValL7"
		lblValL7.Size = New System.Drawing.Size(62, 15)
		lblValL7.TabIndex = 144
		lblValL7.Text = "Value :"
		lblValL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblValR7
		'
		lblValR7.BackColor = System.Drawing.Color.White
		lblValR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR7.ForeColor = System.Drawing.Color.Green
		lblValR7.Location = New System.Drawing.Point(61, 38)
		lblValR7.Name = "lblValR7"
		lblValR7.Size = New System.Drawing.Size(45, 15)
		lblValR7.TabIndex = 143
		lblValR7.Text = "100"
		lblValR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxL7
		'
		lblMaxL7.BackColor = System.Drawing.Color.White
		lblMaxL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL7.ForeColor = System.Drawing.Color.Green
		lblMaxL7.Location = New System.Drawing.Point(- 2, 23)
		lblMaxL7.Name = "lblMaxL7"
		lblMaxL7.Size = New System.Drawing.Size(62, 15)
		lblMaxL7.TabIndex = 142
		lblMaxL7.Text = "Max :"
		lblMaxL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxR7
		'
		lblMaxR7.BackColor = System.Drawing.Color.White
		lblMaxR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR7.ForeColor = System.Drawing.Color.Green
		lblMaxR7.Location = New System.Drawing.Point(61, 23)
		lblMaxR7.Name = "lblMaxR7"
		lblMaxR7.Size = New System.Drawing.Size(45, 15)
		lblMaxR7.TabIndex = 141
		lblMaxR7.Text = "100"
		lblMaxR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataL7
		'
		lblDataL7.BackColor = System.Drawing.Color.White
		lblDataL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL7.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL7.Location = New System.Drawing.Point(- 2, 8)
		lblDataL7.Name = "lblDataL7"
		lblDataL7.Size = New System.Drawing.Size(62, 15)
		lblDataL7.TabIndex = 140
		lblDataL7.Text = "Data :"
		lblDataL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataR7
		'
		lblDataR7.BackColor = System.Drawing.Color.White
		lblDataR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataR7.ForeColor = System.Drawing.Color.MediumBlue
		lblDataR7.Location = New System.Drawing.Point(61, 8)
		lblDataR7.Name = "lblDataR7"
		lblDataR7.Size = New System.Drawing.Size(45, 15)
		lblDataR7.TabIndex = 139
		lblDataR7.Text = "AM250"
		lblDataR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'grpPen5
		'
		grpPen5.Controls.Add(AxChartPen5)
		grpPen5.Controls.Add(Panel5)
		grpPen5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpPen5.Location = New System.Drawing.Point(4, 304)
		grpPen5.Name = "grpPen5"
		grpPen5.Size = New System.Drawing.Size(457, 141)
		grpPen5.TabIndex = 113
		grpPen5.TabStop = False
		grpPen5.Text = " Pen5 "
		'
		'AxChartPen5
		'
		AxChartPen5.DataSource = Nothing
		AxChartPen5.Enabled = True
		AxChartPen5.Location = New System.Drawing.Point(167, 16)
		AxChartPen5.Name = "AxChartPen5"
		AxChartPen5.OcxState = CType(resources.GetObject("AxChartPen5.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen5.Size = New System.Drawing.Size(576, 384)
		AxChartPen5.TabIndex = 110
		'
		'Panel5
		'
		Panel5.BackColor = System.Drawing.Color.White
		Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel5.Controls.Add(cmdTagInfo5)
		Panel5.Controls.Add(cmdAlarm5)
		Panel5.Controls.Add(lblLowL5)
		Panel5.Controls.Add(lblLowR5)
		Panel5.Controls.Add(lblHighL5)
		Panel5.Controls.Add(lblHighR5)
		Panel5.Controls.Add(cmdSwitch5)
		Panel5.Controls.Add(VerticalPen5)
		Panel5.Controls.Add(PenCell59)
		Panel5.Controls.Add(cmdPen5)
		Panel5.Controls.Add(lblPercentR5)
		Panel5.Controls.Add(lblPercentL5)
		Panel5.Controls.Add(PenCell50)
		Panel5.Controls.Add(PenCell51)
		Panel5.Controls.Add(PenCell52)
		Panel5.Controls.Add(PenCell53)
		Panel5.Controls.Add(PenCell54)
		Panel5.Controls.Add(PenCell55)
		Panel5.Controls.Add(PenCell56)
		Panel5.Controls.Add(PenCell57)
		Panel5.Controls.Add(PenCell58)
		Panel5.Controls.Add(lblValL5)
		Panel5.Controls.Add(lblValR5)
		Panel5.Controls.Add(lblMaxL5)
		Panel5.Controls.Add(lblMaxR5)
		Panel5.Controls.Add(lblDataL5)
		Panel5.Controls.Add(lblDataR5)
		Panel5.ForeColor = System.Drawing.Color.Red
		Panel5.Location = New System.Drawing.Point(6, 16)
		Panel5.Name = "Panel5"
		Panel5.Size = New System.Drawing.Size(146, 115)
		Panel5.TabIndex = 109
		'
		'lblLowL5
		'
		lblLowL5.BackColor = System.Drawing.Color.White
		lblLowL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowL5.ForeColor = System.Drawing.Color.Green
		lblLowL5.Location = New System.Drawing.Point(- 2, 68)
		lblLowL5.Name = "lblLowL5"
		lblLowL5.Size = New System.Drawing.Size(62, 15)
		lblLowL5.TabIndex = 209
		lblLowL5.Text = "Lo Alarm :"
		lblLowL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblLowR5
		'
		lblLowR5.BackColor = System.Drawing.Color.White
		lblLowR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowR5.ForeColor = System.Drawing.Color.Green
		lblLowR5.Location = New System.Drawing.Point(61, 68)
		lblLowR5.Name = "lblLowR5"
		lblLowR5.Size = New System.Drawing.Size(45, 15)
		lblLowR5.TabIndex = 208
		lblLowR5.Text = "100"
		lblLowR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighL5
		'
		lblHighL5.BackColor = System.Drawing.Color.White
		lblHighL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL5.ForeColor = System.Drawing.Color.Green
		lblHighL5.Location = New System.Drawing.Point(- 2, 53)
		lblHighL5.Name = "lblHighL5"
		lblHighL5.Size = New System.Drawing.Size(62, 15)
		lblHighL5.TabIndex = 207
		lblHighL5.Text = "Hi Alarm :"
		lblHighL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighR5
		'
		lblHighR5.BackColor = System.Drawing.Color.White
		lblHighR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR5.ForeColor = System.Drawing.Color.Green
		lblHighR5.Location = New System.Drawing.Point(61, 53)
		lblHighR5.Name = "lblHighR5"
		lblHighR5.Size = New System.Drawing.Size(45, 15)
		lblHighR5.TabIndex = 206
		lblHighR5.Text = "100"
		lblHighR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'VerticalPen5
		'
		VerticalPen5.BackColor = System.Drawing.Color.White
		VerticalPen5.ForeColor = System.Drawing.Color.White
		VerticalPen5.Location = New System.Drawing.Point(123, 2)
		VerticalPen5.Name = "PenV5"
		VerticalPen5.Size = New System.Drawing.Size(1, 87)
		VerticalPen5.TabIndex = 200
		'
		'PenCell59
		'
		PenCell59.BackColor = System.Drawing.Color.LightGreen
		PenCell59.ForeColor = System.Drawing.Color.LightGreen
		PenCell59.Location = New System.Drawing.Point(109, 8)
		PenCell59.Name = "Pen59"
		PenCell59.Size = New System.Drawing.Size(29, 7)
		PenCell59.TabIndex = 178
		'
		'lblPercentR5
		'
		lblPercentR5.BackColor = System.Drawing.Color.White
		lblPercentR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR5.ForeColor = System.Drawing.Color.Green
		lblPercentR5.Location = New System.Drawing.Point(126, 92)
		lblPercentR5.Name = "lblPercentR5"
		lblPercentR5.Size = New System.Drawing.Size(15, 15)
		lblPercentR5.TabIndex = 175
		lblPercentR5.Text = "%"
		lblPercentR5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblPercentL5
		'
		lblPercentL5.BackColor = System.Drawing.Color.White
		lblPercentL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL5.ForeColor = System.Drawing.Color.Green
		lblPercentL5.Location = New System.Drawing.Point(100, 92)
		lblPercentL5.Name = "lblPercentL5"
		lblPercentL5.Size = New System.Drawing.Size(28, 15)
		lblPercentL5.TabIndex = 174
		lblPercentL5.Text = "100"
		lblPercentL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'PenCell50
		'
		PenCell50.BackColor = System.Drawing.Color.LightGreen
		PenCell50.ForeColor = System.Drawing.Color.LightGreen
		PenCell50.Location = New System.Drawing.Point(109, 80)
		PenCell50.Name = "Pen50"
		PenCell50.Size = New System.Drawing.Size(29, 7)
		PenCell50.TabIndex = 173
		'
		'PenCell51
		'
		PenCell51.BackColor = System.Drawing.Color.LightGreen
		PenCell51.ForeColor = System.Drawing.Color.LightGreen
		PenCell51.Location = New System.Drawing.Point(109, 72)
		PenCell51.Name = "Pen51"
		PenCell51.Size = New System.Drawing.Size(29, 7)
		PenCell51.TabIndex = 172
		'
		'PenCell52
		'
		PenCell52.BackColor = System.Drawing.Color.LightGreen
		PenCell52.ForeColor = System.Drawing.Color.LightGreen
		PenCell52.Location = New System.Drawing.Point(109, 64)
		PenCell52.Name = "Pen52"
		PenCell52.Size = New System.Drawing.Size(29, 7)
		PenCell52.TabIndex = 171
		'
		'PenCell53
		'
		PenCell53.BackColor = System.Drawing.Color.LightGreen
		PenCell53.ForeColor = System.Drawing.Color.LightGreen
		PenCell53.Location = New System.Drawing.Point(109, 56)
		PenCell53.Name = "Pen53"
		PenCell53.Size = New System.Drawing.Size(29, 7)
		PenCell53.TabIndex = 170
		'
		'PenCell54
		'
		PenCell54.BackColor = System.Drawing.Color.LightGreen
		PenCell54.ForeColor = System.Drawing.Color.LightGreen
		PenCell54.Location = New System.Drawing.Point(109, 48)
		PenCell54.Name = "Pen54"
		PenCell54.Size = New System.Drawing.Size(29, 7)
		PenCell54.TabIndex = 169
		'
		'PenCell55
		'
		PenCell55.BackColor = System.Drawing.Color.LightGreen
		PenCell55.ForeColor = System.Drawing.Color.LightGreen
		PenCell55.Location = New System.Drawing.Point(109, 40)
		PenCell55.Name = "Pen55"
		PenCell55.Size = New System.Drawing.Size(29, 7)
		PenCell55.TabIndex = 168
		'
		'PenCell56
		'
		PenCell56.BackColor = System.Drawing.Color.LightGreen
		PenCell56.ForeColor = System.Drawing.Color.LightGreen
		PenCell56.Location = New System.Drawing.Point(109, 32)
		PenCell56.Name = "Pen56"
		PenCell56.Size = New System.Drawing.Size(29, 7)
		PenCell56.TabIndex = 167
		'
		'PenCell57
		'
		PenCell57.BackColor = System.Drawing.Color.LightGreen
		PenCell57.ForeColor = System.Drawing.Color.LightGreen
		PenCell57.Location = New System.Drawing.Point(109, 24)
		PenCell57.Name = "Pen57"
		PenCell57.Size = New System.Drawing.Size(29, 7)
		PenCell57.TabIndex = 166
		'
		'PenCell58
		'
		PenCell58.BackColor = System.Drawing.Color.LightGreen
		PenCell58.ForeColor = System.Drawing.Color.LightGreen
		PenCell58.Location = New System.Drawing.Point(109, 16)
		PenCell58.Name = "Pen58"
		PenCell58.Size = New System.Drawing.Size(29, 7)
		PenCell58.TabIndex = 165
		'
		'lblValL5
		'
		lblValL5.BackColor = System.Drawing.Color.White
		lblValL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL5.ForeColor = System.Drawing.Color.Green
		lblValL5.Location = New System.Drawing.Point(- 2, 38)
		lblValL5.Name = "lblValL5"
		lblValL5.Size = New System.Drawing.Size(62, 15)
		lblValL5.TabIndex = 144
		lblValL5.Text = "Value :"
		lblValL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblValR5
		'
		lblValR5.BackColor = System.Drawing.Color.White
		lblValR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR5.ForeColor = System.Drawing.Color.Green
		lblValR5.Location = New System.Drawing.Point(61, 38)
		lblValR5.Name = "lblValR5"
		lblValR5.Size = New System.Drawing.Size(45, 15)
		lblValR5.TabIndex = 143
		lblValR5.Text = "100"
		lblValR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxL5
		'
		lblMaxL5.BackColor = System.Drawing.Color.White
		lblMaxL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL5.ForeColor = System.Drawing.Color.Green
		lblMaxL5.Location = New System.Drawing.Point(- 2, 23)
		lblMaxL5.Name = "lblMaxL5"
		lblMaxL5.Size = New System.Drawing.Size(62, 15)
		lblMaxL5.TabIndex = 142
		lblMaxL5.Text = "Max :"
		lblMaxL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxR5
		'
		lblMaxR5.BackColor = System.Drawing.Color.White
		lblMaxR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR5.ForeColor = System.Drawing.Color.Green
		lblMaxR5.Location = New System.Drawing.Point(61, 23)
		lblMaxR5.Name = "lblMaxR5"
		lblMaxR5.Size = New System.Drawing.Size(45, 15)
		lblMaxR5.TabIndex = 141
		lblMaxR5.Text = "100"
		lblMaxR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataL5
		'
		lblDataL5.BackColor = System.Drawing.Color.White
		lblDataL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL5.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL5.Location = New System.Drawing.Point(- 2, 8)
		lblDataL5.Name = "lblDataL5"
		lblDataL5.Size = New System.Drawing.Size(62, 15)
		lblDataL5.TabIndex = 140
		lblDataL5.Text = "Data :"
		lblDataL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataR5
		'
		lblDataR5.BackColor = System.Drawing.Color.White
		lblDataR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataR5.ForeColor = System.Drawing.Color.MediumBlue
		lblDataR5.Location = New System.Drawing.Point(61, 8)
		lblDataR5.Name = "lblDataR5"
		lblDataR5.Size = New System.Drawing.Size(45, 15)
		lblDataR5.TabIndex = 139
		lblDataR5.Text = "AM250"
		lblDataR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'PenGroupBox3
		'
		PenGroupBox3.Controls.Add(AxChartPen3)
		PenGroupBox3.Controls.Add(Panel3)
		PenGroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		PenGroupBox3.Location = New System.Drawing.Point(4, 157)
		PenGroupBox3.Name = "grpPen3"
		PenGroupBox3.Size = New System.Drawing.Size(457, 141)
		PenGroupBox3.TabIndex = 112
		PenGroupBox3.TabStop = False
		PenGroupBox3.Text = " Pen3 "
		'
		'AxChartPen3
		'
		AxChartPen3.DataSource = Nothing
		AxChartPen3.Enabled = True
		AxChartPen3.Location = New System.Drawing.Point(167, 21)
		AxChartPen3.Name = "AxChartPen3"
		AxChartPen3.OcxState = CType(resources.GetObject("AxChartPen3.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen3.Size = New System.Drawing.Size(576, 384)
		AxChartPen3.TabIndex = 110
		'
		'Panel3
		'
		Panel3.BackColor = System.Drawing.Color.White
		Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel3.Controls.Add(cmdTagInfo3)
		Panel3.Controls.Add(cmdAlarm3)
		Panel3.Controls.Add(LowLeftLabel3)
		Panel3.Controls.Add(LowRightLabel3)
		Panel3.Controls.Add(lblHighL3)
		Panel3.Controls.Add(lblHighR3)
		Panel3.Controls.Add(cmdSwitch3)
		Panel3.Controls.Add(VerticalPen3)
		Panel3.Controls.Add(PenCell39)
		Panel3.Controls.Add(PenCell30)
		Panel3.Controls.Add(PenCell31)
		Panel3.Controls.Add(PenCell32)
		Panel3.Controls.Add(PenCell33)
		Panel3.Controls.Add(PenCell34)
		Panel3.Controls.Add(PenCell35)
		Panel3.Controls.Add(PenCell36)
		Panel3.Controls.Add(PenCell37)
		Panel3.Controls.Add(PenCell38)
		Panel3.Controls.Add(cmdPen3)
		Panel3.Controls.Add(lblPercentR3)
		Panel3.Controls.Add(lblPercentL3)
		Panel3.Controls.Add(lblValL3)
		Panel3.Controls.Add(lblValR3)
		Panel3.Controls.Add(lblMaxL3)
		Panel3.Controls.Add(lblMaxR3)
		Panel3.Controls.Add(lblDataL3)
		Panel3.Controls.Add(lblDataR3)
		Panel3.ForeColor = System.Drawing.Color.Red
		Panel3.Location = New System.Drawing.Point(6, 16)
		Panel3.Name = "Panel3"
		Panel3.Size = New System.Drawing.Size(146, 115)
		Panel3.TabIndex = 109
		'
		'LowLeftLabel3
		'
		LowLeftLabel3.BackColor = System.Drawing.Color.White
		LowLeftLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		LowLeftLabel3.ForeColor = System.Drawing.Color.Green
		LowLeftLabel3.Location = New System.Drawing.Point(- 2, 68)
		LowLeftLabel3.Name = "lblLowL3"
		LowLeftLabel3.Size = New System.Drawing.Size(62, 15)
		LowLeftLabel3.TabIndex = 209
		LowLeftLabel3.Text = "Lo Alarm :"
		LowLeftLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LowRightLabel3
		'
		LowRightLabel3.BackColor = System.Drawing.Color.White
		LowRightLabel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		LowRightLabel3.ForeColor = System.Drawing.Color.Green
		LowRightLabel3.Location = New System.Drawing.Point(61, 68)
		LowRightLabel3.Name = "lblLowR3"
		LowRightLabel3.Size = New System.Drawing.Size(45, 15)
		LowRightLabel3.TabIndex = 208
		LowRightLabel3.Text = "100"
		LowRightLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighL3
		'
		lblHighL3.BackColor = System.Drawing.Color.White
		lblHighL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL3.ForeColor = System.Drawing.Color.Green
		lblHighL3.Location = New System.Drawing.Point(- 2, 53)
		lblHighL3.Name = "lblHighL3"
		lblHighL3.Size = New System.Drawing.Size(62, 15)
		lblHighL3.TabIndex = 207
		lblHighL3.Text = "Hi Alarm :"
		lblHighL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighR3
		'
		lblHighR3.BackColor = System.Drawing.Color.White
		lblHighR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR3.ForeColor = System.Drawing.Color.Green
		lblHighR3.Location = New System.Drawing.Point(61, 53)
		lblHighR3.Name = "lblHighR3"
		lblHighR3.Size = New System.Drawing.Size(45, 15)
		lblHighR3.TabIndex = 206
		lblHighR3.Text = "100"
		lblHighR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'VerticalPen3
		'
		VerticalPen3.BackColor = System.Drawing.Color.White
		VerticalPen3.ForeColor = System.Drawing.Color.White
		VerticalPen3.Location = New System.Drawing.Point(123, 2)
		VerticalPen3.Name = "PenV3"
		VerticalPen3.Size = New System.Drawing.Size(1, 87)
		VerticalPen3.TabIndex = 199
		'
		'PenCell39
		'
		PenCell39.BackColor = System.Drawing.Color.LightGreen
		PenCell39.ForeColor = System.Drawing.Color.LightGreen
		PenCell39.Location = New System.Drawing.Point(109, 8)
		PenCell39.Name = "Pen39"
		PenCell39.Size = New System.Drawing.Size(29, 7)
		PenCell39.TabIndex = 198
		'
		'PenCell30
		'
		PenCell30.BackColor = System.Drawing.Color.LightGreen
		PenCell30.ForeColor = System.Drawing.Color.LightGreen
		PenCell30.Location = New System.Drawing.Point(109, 80)
		PenCell30.Name = "Pen30"
		PenCell30.Size = New System.Drawing.Size(29, 7)
		PenCell30.TabIndex = 197
		'
		'PenCell31
		'
		PenCell31.BackColor = System.Drawing.Color.LightGreen
		PenCell31.ForeColor = System.Drawing.Color.LightGreen
		PenCell31.Location = New System.Drawing.Point(109, 72)
		PenCell31.Name = "Pen31"
		PenCell31.Size = New System.Drawing.Size(29, 7)
		PenCell31.TabIndex = 196
		'
		'PenCell32
		'
		PenCell32.BackColor = System.Drawing.Color.LightGreen
		PenCell32.ForeColor = System.Drawing.Color.LightGreen
		PenCell32.Location = New System.Drawing.Point(109, 64)
		PenCell32.Name = "Pen32"
		PenCell32.Size = New System.Drawing.Size(29, 7)
		PenCell32.TabIndex = 195
		'
		'PenCell33
		'
		PenCell33.BackColor = System.Drawing.Color.LightGreen
		PenCell33.ForeColor = System.Drawing.Color.LightGreen
		PenCell33.Location = New System.Drawing.Point(109, 56)
		PenCell33.Name = "Pen33"
		PenCell33.Size = New System.Drawing.Size(29, 7)
		PenCell33.TabIndex = 194
		'
		'PenCell34
		'
		PenCell34.BackColor = System.Drawing.Color.LightGreen
		PenCell34.ForeColor = System.Drawing.Color.LightGreen
		PenCell34.Location = New System.Drawing.Point(109, 48)
		PenCell34.Name = "Pen34"
		PenCell34.Size = New System.Drawing.Size(29, 7)
		PenCell34.TabIndex = 193
		'
		'PenCell35
		'
		PenCell35.BackColor = System.Drawing.Color.LightGreen
		PenCell35.ForeColor = System.Drawing.Color.LightGreen
		PenCell35.Location = New System.Drawing.Point(109, 40)
		PenCell35.Name = "Pen35"
		PenCell35.Size = New System.Drawing.Size(29, 7)
		PenCell35.TabIndex = 192
		'
		'PenCell36
		'
		PenCell36.BackColor = System.Drawing.Color.LightGreen
		PenCell36.ForeColor = System.Drawing.Color.LightGreen
		PenCell36.Location = New System.Drawing.Point(109, 32)
		PenCell36.Name = "Pen36"
		PenCell36.Size = New System.Drawing.Size(29, 7)
		PenCell36.TabIndex = 191
		'
		'PenCell37
		'
		PenCell37.BackColor = System.Drawing.Color.LightGreen
		PenCell37.ForeColor = System.Drawing.Color.LightGreen
		PenCell37.Location = New System.Drawing.Point(109, 24)
		PenCell37.Name = "Pen37"
		PenCell37.Size = New System.Drawing.Size(29, 7)
		PenCell37.TabIndex = 190
		'
		'PenCell38
		'
		PenCell38.BackColor = System.Drawing.Color.LightGreen
		PenCell38.ForeColor = System.Drawing.Color.LightGreen
		PenCell38.Location = New System.Drawing.Point(109, 16)
		PenCell38.Name = "Pen38"
		PenCell38.Size = New System.Drawing.Size(29, 7)
		PenCell38.TabIndex = 189
		'
		'lblPercentR3
		'
		lblPercentR3.BackColor = System.Drawing.Color.White
		lblPercentR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR3.ForeColor = System.Drawing.Color.Green
		lblPercentR3.Location = New System.Drawing.Point(126, 92)
		lblPercentR3.Name = "lblPercentR3"
		lblPercentR3.Size = New System.Drawing.Size(15, 15)
		lblPercentR3.TabIndex = 175
		lblPercentR3.Text = "%"
		lblPercentR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblPercentL3
		'
		lblPercentL3.BackColor = System.Drawing.Color.White
		lblPercentL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL3.ForeColor = System.Drawing.Color.Green
		lblPercentL3.Location = New System.Drawing.Point(100, 92)
		lblPercentL3.Name = "lblPercentL3"
		lblPercentL3.Size = New System.Drawing.Size(28, 15)
		lblPercentL3.TabIndex = 174
		lblPercentL3.Text = "100"
		lblPercentL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblValL3
		'
		lblValL3.BackColor = System.Drawing.Color.White
		lblValL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL3.ForeColor = System.Drawing.Color.Green
		lblValL3.Location = New System.Drawing.Point(- 2, 38)
		lblValL3.Name = "lblValL3"
		lblValL3.Size = New System.Drawing.Size(62, 15)
		lblValL3.TabIndex = 144
		lblValL3.Text = "Value :"
		lblValL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblValR3
		'
		lblValR3.BackColor = System.Drawing.Color.White
		lblValR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR3.ForeColor = System.Drawing.Color.Green
		lblValR3.Location = New System.Drawing.Point(61, 38)
		lblValR3.Name = "lblValR3"
		lblValR3.Size = New System.Drawing.Size(45, 15)
		lblValR3.TabIndex = 143
		lblValR3.Text = "100"
		lblValR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxL3
		'
		lblMaxL3.BackColor = System.Drawing.Color.White
		lblMaxL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL3.ForeColor = System.Drawing.Color.Green
		lblMaxL3.Location = New System.Drawing.Point(- 2, 23)
		lblMaxL3.Name = "lblMaxL3"
		lblMaxL3.Size = New System.Drawing.Size(62, 15)
		lblMaxL3.TabIndex = 142
		lblMaxL3.Text = "Max :"
		lblMaxL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblMaxR3
		'
		lblMaxR3.BackColor = System.Drawing.Color.White
		lblMaxR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR3.ForeColor = System.Drawing.Color.Green
		lblMaxR3.Location = New System.Drawing.Point(61, 23)
		lblMaxR3.Name = "lblMaxR3"
		lblMaxR3.Size = New System.Drawing.Size(45, 15)
		lblMaxR3.TabIndex = 141
		lblMaxR3.Text = "100"
		lblMaxR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataL3
		'
		lblDataL3.BackColor = System.Drawing.Color.White
		lblDataL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL3.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL3.Location = New System.Drawing.Point(- 2, 8)
		lblDataL3.Name = "lblDataL3"
		lblDataL3.Size = New System.Drawing.Size(62, 15)
		lblDataL3.TabIndex = 140
		lblDataL3.Text = "Data :"
		lblDataL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblDataR3
		'
		lblDataR3.BackColor = System.Drawing.Color.White
		lblDataR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataR3.ForeColor = System.Drawing.Color.MediumBlue
		lblDataR3.Location = New System.Drawing.Point(61, 8)
		lblDataR3.Name = "lblDataR3"
		lblDataR3.Size = New System.Drawing.Size(45, 15)
		lblDataR3.TabIndex = 139
		lblDataR3.Text = "AM250"
		lblDataR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'PenGroupBox1
		'
		PenGroupBox1.Controls.Add(AxChartPen1)
		PenGroupBox1.Controls.Add(Panel1)
		PenGroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		PenGroupBox1.Location = New System.Drawing.Point(4, 12)
		PenGroupBox1.Name = "grpPen1"
		PenGroupBox1.Size = New System.Drawing.Size(440, 141)
		PenGroupBox1.TabIndex = 107
		PenGroupBox1.TabStop = False
		PenGroupBox1.Text = " Pen1 "
		'
		'AxChartPen1
		'
		AxChartPen1.DataSource = Nothing
		AxChartPen1.Enabled = True
		AxChartPen1.Location = New System.Drawing.Point(151, 15)
		AxChartPen1.Name = "AxChartPen1"
		AxChartPen1.OcxState = CType(resources.GetObject("AxChartPen1.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen1.Size = New System.Drawing.Size(576, 384)
		AxChartPen1.TabIndex = 110
		'
		'Panel1
		'
		Panel1.BackColor = System.Drawing.Color.White
		Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel1.Controls.Add(cmdTagInfo1)
		Panel1.Controls.Add(cmdAlarm1)
		Panel1.Controls.Add(LowLeftLabel1)
		Panel1.Controls.Add(LowRightLabel1)
		Panel1.Controls.Add(lblHighL1)
		Panel1.Controls.Add(lblHighR1)
		Panel1.Controls.Add(cmdSwitch1)
		Panel1.Controls.Add(VerticalPen1)
		Panel1.Controls.Add(PenCell19)
		Panel1.Controls.Add(cmdPen1)
		Panel1.Controls.Add(lblPercentR1)
		Panel1.Controls.Add(lblPercentL1)
		Panel1.Controls.Add(PenCell10)
		Panel1.Controls.Add(PenCell11)
		Panel1.Controls.Add(PenCell12)
		Panel1.Controls.Add(PenCell13)
		Panel1.Controls.Add(PenCell14)
		Panel1.Controls.Add(PenCell15)
		Panel1.Controls.Add(PenCell16)
		Panel1.Controls.Add(PenCell17)
		Panel1.Controls.Add(PenCell18)
		Panel1.Controls.Add(lblValL1)
		Panel1.Controls.Add(lblValR1)
		Panel1.Controls.Add(lblMaxL1)
		Panel1.Controls.Add(lblMaxR1)
		Panel1.Controls.Add(lblDataL1)
		Panel1.Controls.Add(lblDataR1)
		Panel1.ForeColor = System.Drawing.Color.Red
		Panel1.Location = New System.Drawing.Point(5, 16)
		Panel1.Name = "Panel1"
		Panel1.Size = New System.Drawing.Size(141, 115)
		Panel1.TabIndex = 109
		'
		'LowLeftLabel1
		'
		LowLeftLabel1.BackColor = System.Drawing.Color.White
		LowLeftLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		LowLeftLabel1.ForeColor = System.Drawing.Color.Green
		LowLeftLabel1.Location = New System.Drawing.Point(- 2, 68)
		LowLeftLabel1.Name = "lblLowL1"
		LowLeftLabel1.Size = New System.Drawing.Size(62, 15)
		LowLeftLabel1.TabIndex = 205
		LowLeftLabel1.Text = "Lo Alarm :"
		LowLeftLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'LowRightLabel1
		'
		LowRightLabel1.BackColor = System.Drawing.Color.White
		LowRightLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		LowRightLabel1.ForeColor = System.Drawing.Color.Green
		LowRightLabel1.Location = New System.Drawing.Point(54, 68)
		LowRightLabel1.Name = "lblLowR1"
		LowRightLabel1.Size = New System.Drawing.Size(45, 15)
		LowRightLabel1.TabIndex = 204
		LowRightLabel1.Text = "100"
		LowRightLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighL1
		'
		lblHighL1.BackColor = System.Drawing.Color.White
		lblHighL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL1.ForeColor = System.Drawing.Color.Green
		lblHighL1.Location = New System.Drawing.Point(- 2, 53)
		lblHighL1.Name = "lblHighL1"
		lblHighL1.Size = New System.Drawing.Size(62, 15)
		lblHighL1.TabIndex = 203
		lblHighL1.Text = "Hi Alarm :"
		lblHighL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblHighR1
		'
		lblHighR1.BackColor = System.Drawing.Color.White
		lblHighR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR1.ForeColor = System.Drawing.Color.Green
		lblHighR1.Location = New System.Drawing.Point(54, 53)
		lblHighR1.Name = "lblHighR1"
		lblHighR1.Size = New System.Drawing.Size(45, 15)
		lblHighR1.TabIndex = 202
		lblHighR1.Text = "100"
		lblHighR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'VerticalPen1
		'
		VerticalPen1.BackColor = System.Drawing.Color.White
		VerticalPen1.ForeColor = System.Drawing.Color.White
		VerticalPen1.Location = New System.Drawing.Point(117, 2)
		VerticalPen1.Name = "PenV1"
		VerticalPen1.Size = New System.Drawing.Size(1, 87)
		VerticalPen1.TabIndex = 200
		'
		'PenCell19
		'
		PenCell19.BackColor = System.Drawing.Color.LightGreen
		PenCell19.ForeColor = System.Drawing.Color.LightGreen
		PenCell19.Location = New System.Drawing.Point(103, 8)
		PenCell19.Name = "Pen19"
		PenCell19.Size = New System.Drawing.Size(29, 7)
		PenCell19.TabIndex = 178
		'
		'lblPercentR1
		'
		lblPercentR1.BackColor = System.Drawing.Color.White
		lblPercentR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR1.ForeColor = System.Drawing.Color.Green
		lblPercentR1.Location = New System.Drawing.Point(120, 92)
		lblPercentR1.Name = "lblPercentR1"
		lblPercentR1.Size = New System.Drawing.Size(15, 15)
		lblPercentR1.TabIndex = 175
		lblPercentR1.Text = "%"
		lblPercentR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'lblPercentL1
		'
		lblPercentL1.BackColor = System.Drawing.Color.White
		lblPercentL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL1.ForeColor = System.Drawing.Color.Green
		lblPercentL1.Location = New System.Drawing.Point(95, 92)
		lblPercentL1.Name = "lblPercentL1"
		lblPercentL1.Size = New System.Drawing.Size(28, 15)
		lblPercentL1.TabIndex = 174
		lblPercentL1.Text = "100"
		lblPercentL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
	End Sub
#End Region 
End Class
