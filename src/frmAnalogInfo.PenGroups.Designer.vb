Partial Class frmAnalogInfo
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
		lblValR10.Size = New System.Drawing.Size(35, 15)
		lblValR10.TabIndex = 143
		lblValR10.Text = "0"
		lblValR10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL10.ForeColor = System.Drawing.Color.Green
		lblMaxL10.Location = New System.Drawing.Point(-4, 17)
		lblMaxL10.Name = "lblMaxL10"
		lblMaxL10.Size = New System.Drawing.Size(62, 15)
		lblMaxL10.TabIndex = 142
		lblMaxL10.Text = "Max :"
		lblMaxL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxR10.BackColor = System.Drawing.Color.White
		lblMaxR10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR10.ForeColor = System.Drawing.Color.Green
		lblMaxR10.Location = New System.Drawing.Point(54, 17)
		lblMaxR10.Name = "lblMaxR10"
		lblMaxR10.Size = New System.Drawing.Size(35, 15)
		lblMaxR10.TabIndex = 141
		lblMaxR10.Text = "100"
		lblMaxR10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataL10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL10.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL10.Location = New System.Drawing.Point(-4, 2)
		lblDataL10.Name = "lblDataL10"
		lblDataL10.Size = New System.Drawing.Size(62, 15)
		lblDataL10.TabIndex = 140
		lblDataL10.Text = "Data :"
		lblDataL10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataR10.BackColor = System.Drawing.Color.White
		lblDataR10.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataR10.ForeColor = System.Drawing.Color.MediumBlue
		lblDataR10.Location = New System.Drawing.Point(54, 2)
		lblDataR10.Name = "lblDataR10"
		lblDataR10.Size = New System.Drawing.Size(35, 15)
		lblDataR10.TabIndex = 139
		lblDataR10.Text = "AI7"
		lblDataR10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		grpPen9.Controls.Add(AxChartPen9)
		grpPen9.Controls.Add(Panel9)
		grpPen9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpPen9.Location = New System.Drawing.Point(6, 516)
		grpPen9.Name = "grpPen9"
		grpPen9.Size = New System.Drawing.Size(439, 125)
		grpPen9.TabIndex = 124
		grpPen9.TabStop = False
		grpPen9.Text = "Pen 9"
		AxChartPen9.DataSource = Nothing
		AxChartPen9.Enabled = True
		AxChartPen9.Location = New System.Drawing.Point(150, 18)
		AxChartPen9.Name = "AxChartPen9"
		AxChartPen9.OcxState = CType(resources.GetObject("AxChartPen9.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen9.Size = New System.Drawing.Size(576, 384)
		AxChartPen9.TabIndex = 110
		Panel9.BackColor = System.Drawing.Color.White
		Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel9.Controls.Add(cmdAlarm9)
		Panel9.Controls.Add(lblLowL9)
		Panel9.Controls.Add(lblLowR9)
		Panel9.Controls.Add(lblHighL9)
		Panel9.Controls.Add(lblHighR9)
		Panel9.Controls.Add(cmdSwitch9)
		Panel9.Controls.Add(cmdPen9)
		Panel9.Controls.Add(PenV9)
		Panel9.Controls.Add(Pen99)
		Panel9.Controls.Add(lblPercentR9)
		Panel9.Controls.Add(lblPercentL9)
		Panel9.Controls.Add(Pen90)
		Panel9.Controls.Add(Pen91)
		Panel9.Controls.Add(Pen92)
		Panel9.Controls.Add(Pen93)
		Panel9.Controls.Add(Pen94)
		Panel9.Controls.Add(Pen95)
		Panel9.Controls.Add(Pen96)
		Panel9.Controls.Add(Pen97)
		Panel9.Controls.Add(Pen98)
		Panel9.Controls.Add(lblValL9)
		Panel9.Controls.Add(lblValR9)
		Panel9.Controls.Add(lblMaxL9)
		Panel9.Controls.Add(lblMaxR9)
		Panel9.Controls.Add(lblDataL9)
		Panel9.Controls.Add(lblDataR9)
		Panel9.ForeColor = System.Drawing.Color.Red
		Panel9.Location = New System.Drawing.Point(6, 15)
		Panel9.Name = "Panel9"
		Panel9.Size = New System.Drawing.Size(133, 105)
		Panel9.TabIndex = 109
		lblLowL9.BackColor = System.Drawing.Color.White
		lblLowL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowL9.ForeColor = System.Drawing.Color.Green
		lblLowL9.Location = New System.Drawing.Point(-4, 62)
		lblLowL9.Name = "lblLowL9"
		lblLowL9.Size = New System.Drawing.Size(62, 15)
		lblLowL9.TabIndex = 223
		lblLowL9.Text = "Lo Alarm :"
		lblLowL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblLowR9.BackColor = System.Drawing.Color.White
		lblLowR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowR9.ForeColor = System.Drawing.Color.Green
		lblLowR9.Location = New System.Drawing.Point(54, 62)
		lblLowR9.Name = "lblLowR9"
		lblLowR9.Size = New System.Drawing.Size(35, 15)
		lblLowR9.TabIndex = 222
		lblLowR9.Text = "0"
		lblLowR9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighL9.BackColor = System.Drawing.Color.White
		lblHighL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL9.ForeColor = System.Drawing.Color.Green
		lblHighL9.Location = New System.Drawing.Point(-4, 47)
		lblHighL9.Name = "lblHighL9"
		lblHighL9.Size = New System.Drawing.Size(62, 15)
		lblHighL9.TabIndex = 221
		lblHighL9.Text = "Hi Alarm :"
		lblHighL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighR9.BackColor = System.Drawing.Color.White
		lblHighR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR9.ForeColor = System.Drawing.Color.Green
		lblHighR9.Location = New System.Drawing.Point(54, 47)
		lblHighR9.Name = "lblHighR9"
		lblHighR9.Size = New System.Drawing.Size(35, 15)
		lblHighR9.TabIndex = 220
		lblHighR9.Text = "100"
		lblHighR9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		PenV9.BackColor = System.Drawing.Color.White
		PenV9.ForeColor = System.Drawing.Color.White
		PenV9.Location = New System.Drawing.Point(105, 1)
		PenV9.Name = "PenV9"
		PenV9.Size = New System.Drawing.Size(1, 87)
		PenV9.TabIndex = 200
		Pen99.BackColor = System.Drawing.Color.LightGreen
		Pen99.ForeColor = System.Drawing.Color.LightGreen
		Pen99.Location = New System.Drawing.Point(91, 7)
		Pen99.Name = "Pen99"
		Pen99.Size = New System.Drawing.Size(29, 7)
		Pen99.TabIndex = 178
		lblPercentR9.BackColor = System.Drawing.Color.White
		lblPercentR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR9.ForeColor = System.Drawing.Color.Green
		lblPercentR9.Location = New System.Drawing.Point(109, 85)
		lblPercentR9.Name = "lblPercentR9"
		lblPercentR9.Size = New System.Drawing.Size(15, 15)
		lblPercentR9.TabIndex = 175
		lblPercentR9.Text = "%"
		lblPercentR9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		lblPercentL9.BackColor = System.Drawing.Color.White
		lblPercentL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL9.ForeColor = System.Drawing.Color.Green
		lblPercentL9.Location = New System.Drawing.Point(82, 85)
		lblPercentL9.Name = "lblPercentL9"
		lblPercentL9.Size = New System.Drawing.Size(28, 15)
		lblPercentL9.TabIndex = 174
		lblPercentL9.Text = "100"
		lblPercentL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Pen90.BackColor = System.Drawing.Color.LightGreen
		Pen90.ForeColor = System.Drawing.Color.LightGreen
		Pen90.Location = New System.Drawing.Point(91, 79)
		Pen90.Name = "Pen90"
		Pen90.Size = New System.Drawing.Size(29, 7)
		Pen90.TabIndex = 173
		Pen91.BackColor = System.Drawing.Color.LightGreen
		Pen91.ForeColor = System.Drawing.Color.LightGreen
		Pen91.Location = New System.Drawing.Point(91, 71)
		Pen91.Name = "Pen91"
		Pen91.Size = New System.Drawing.Size(29, 7)
		Pen91.TabIndex = 172
		Pen92.BackColor = System.Drawing.Color.LightGreen
		Pen92.ForeColor = System.Drawing.Color.LightGreen
		Pen92.Location = New System.Drawing.Point(91, 63)
		Pen92.Name = "Pen92"
		Pen92.Size = New System.Drawing.Size(29, 7)
		Pen92.TabIndex = 171
		Pen93.BackColor = System.Drawing.Color.LightGreen
		Pen93.ForeColor = System.Drawing.Color.LightGreen
		Pen93.Location = New System.Drawing.Point(91, 55)
		Pen93.Name = "Pen93"
		Pen93.Size = New System.Drawing.Size(29, 7)
		Pen93.TabIndex = 170
		Pen94.BackColor = System.Drawing.Color.LightGreen
		Pen94.ForeColor = System.Drawing.Color.LightGreen
		Pen94.Location = New System.Drawing.Point(91, 47)
		Pen94.Name = "Pen94"
		Pen94.Size = New System.Drawing.Size(29, 7)
		Pen94.TabIndex = 169
		Pen95.BackColor = System.Drawing.Color.LightGreen
		Pen95.ForeColor = System.Drawing.Color.LightGreen
		Pen95.Location = New System.Drawing.Point(91, 39)
		Pen95.Name = "Pen95"
		Pen95.Size = New System.Drawing.Size(29, 7)
		Pen95.TabIndex = 168
		Pen96.BackColor = System.Drawing.Color.LightGreen
		Pen96.ForeColor = System.Drawing.Color.LightGreen
		Pen96.Location = New System.Drawing.Point(91, 31)
		Pen96.Name = "Pen96"
		Pen96.Size = New System.Drawing.Size(29, 7)
		Pen96.TabIndex = 167
		Pen97.BackColor = System.Drawing.Color.LightGreen
		Pen97.ForeColor = System.Drawing.Color.LightGreen
		Pen97.Location = New System.Drawing.Point(91, 23)
		Pen97.Name = "Pen97"
		Pen97.Size = New System.Drawing.Size(29, 7)
		Pen97.TabIndex = 166
		Pen98.BackColor = System.Drawing.Color.LightGreen
		Pen98.ForeColor = System.Drawing.Color.LightGreen
		Pen98.Location = New System.Drawing.Point(91, 15)
		Pen98.Name = "Pen98"
		Pen98.Size = New System.Drawing.Size(29, 7)
		Pen98.TabIndex = 165
		lblValL9.BackColor = System.Drawing.Color.White
		lblValL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL9.ForeColor = System.Drawing.Color.Green
		lblValL9.Location = New System.Drawing.Point(-4, 32)
		lblValL9.Name = "lblValL9"
		lblValL9.Size = New System.Drawing.Size(62, 15)
		lblValL9.TabIndex = 144
		lblValL9.Text = "Value :"
		lblValL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblValR9.BackColor = System.Drawing.Color.White
		lblValR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR9.ForeColor = System.Drawing.Color.Green
		lblValR9.Location = New System.Drawing.Point(54, 32)
		lblValR9.Name = "lblValR9"
		lblValR9.Size = New System.Drawing.Size(35, 15)
		lblValR9.TabIndex = 143
		lblValR9.Text = "0"
		lblValR9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxL9.BackColor = System.Drawing.Color.White
		lblMaxL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL9.ForeColor = System.Drawing.Color.Green
		lblMaxL9.Location = New System.Drawing.Point(-4, 17)
		lblMaxL9.Name = "lblMaxL9"
		lblMaxL9.Size = New System.Drawing.Size(62, 15)
		lblMaxL9.TabIndex = 142
		lblMaxL9.Text = "Max :"
		lblMaxL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxR9.BackColor = System.Drawing.Color.White
		lblMaxR9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR9.ForeColor = System.Drawing.Color.Green
		lblMaxR9.Location = New System.Drawing.Point(54, 17)
		lblMaxR9.Name = "lblMaxR9"
		lblMaxR9.Size = New System.Drawing.Size(35, 15)
		lblMaxR9.TabIndex = 141
		lblMaxR9.Text = "100"
		lblMaxR9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataL9.BackColor = System.Drawing.Color.White
		lblDataL9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL9.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL9.Location = New System.Drawing.Point(-4, 2)
		lblDataL9.Name = "lblDataL9"
		lblDataL9.Size = New System.Drawing.Size(62, 15)
		lblDataL9.TabIndex = 140
		lblDataL9.Text = "Data :"
		lblDataL9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataR9.BackColor = System.Drawing.Color.White
		lblDataR9.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataR9.ForeColor = System.Drawing.Color.MediumBlue
		lblDataR9.Location = New System.Drawing.Point(54, 2)
		lblDataR9.Name = "lblDataR9"
		lblDataR9.Size = New System.Drawing.Size(35, 15)
		lblDataR9.TabIndex = 139
		lblDataR9.Text = "AI6"
		lblDataR9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		grpPen8.Controls.Add(AxChartPen8)
		grpPen8.Controls.Add(Panel8)
		grpPen8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpPen8.Location = New System.Drawing.Point(451, 388)
		grpPen8.Name = "grpPen8"
		grpPen8.Size = New System.Drawing.Size(439, 125)
		grpPen8.TabIndex = 118
		grpPen8.TabStop = False
		AxChartPen8.DataSource = Nothing
		AxChartPen8.Enabled = True
		AxChartPen8.Location = New System.Drawing.Point(150, 18)
		AxChartPen8.Name = "AxChartPen8"
		AxChartPen8.OcxState = CType(resources.GetObject("AxChartPen8.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen8.Size = New System.Drawing.Size(576, 384)
		AxChartPen8.TabIndex = 112
		Panel8.BackColor = System.Drawing.Color.White
		Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel8.Controls.Add(cmdAlarm8)
		Panel8.Controls.Add(lblLowL8)
		Panel8.Controls.Add(lblLowR8)
		Panel8.Controls.Add(lblHighL8)
		Panel8.Controls.Add(lblHighR8)
		Panel8.Controls.Add(cmdSwitch8)
		Panel8.Controls.Add(cmdPen8)
		Panel8.Controls.Add(PenVPanel8)
		Panel8.Controls.Add(Pen89)
		Panel8.Controls.Add(lblPercentR8)
		Panel8.Controls.Add(lblPercentL8)
		Panel8.Controls.Add(Pen80)
		Panel8.Controls.Add(Pen81)
		Panel8.Controls.Add(Pen82)
		Panel8.Controls.Add(Pen83)
		Panel8.Controls.Add(Pen84)
		Panel8.Controls.Add(Pen85)
		Panel8.Controls.Add(Pen86)
		Panel8.Controls.Add(Pen87)
		Panel8.Controls.Add(Pen88)
		Panel8.Controls.Add(lblValL8)
		Panel8.Controls.Add(lblValR8)
		Panel8.Controls.Add(lblMaxL8)
		Panel8.Controls.Add(lblMaxR8)
		Panel8.Controls.Add(lblDataL8)
		Panel8.Controls.Add(lblDataR8)
		Panel8.Location = New System.Drawing.Point(6, 15)
		Panel8.Name = "Panel8"
		Panel8.Size = New System.Drawing.Size(133, 105)
		Panel8.TabIndex = 111
		lblLowL8.BackColor = System.Drawing.Color.White
		lblLowL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowL8.ForeColor = System.Drawing.Color.Green
		lblLowL8.Location = New System.Drawing.Point(-4, 62)
		lblLowL8.Name = "lblLowL8"
		lblLowL8.Size = New System.Drawing.Size(62, 15)
		lblLowL8.TabIndex = 216
		lblLowL8.Text = "Lo Alarm :"
		lblLowL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblLowR8.BackColor = System.Drawing.Color.White
		lblLowR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowR8.ForeColor = System.Drawing.Color.Green
		lblLowR8.Location = New System.Drawing.Point(54, 62)
		lblLowR8.Name = "lblLowR8"
		lblLowR8.Size = New System.Drawing.Size(35, 15)
		lblLowR8.TabIndex = 215
		lblLowR8.Text = "0"
		lblLowR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighL8.BackColor = System.Drawing.Color.White
		lblHighL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL8.ForeColor = System.Drawing.Color.Green
		lblHighL8.Location = New System.Drawing.Point(-4, 47)
		lblHighL8.Name = "lblHighL8"
		lblHighL8.Size = New System.Drawing.Size(62, 15)
		lblHighL8.TabIndex = 214
		lblHighL8.Text = "Hi Alarm :"
		lblHighL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighR8.BackColor = System.Drawing.Color.White
		lblHighR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR8.ForeColor = System.Drawing.Color.Green
		lblHighR8.Location = New System.Drawing.Point(54, 47)
		lblHighR8.Name = "lblHighR8"
		lblHighR8.Size = New System.Drawing.Size(35, 15)
		lblHighR8.TabIndex = 213
		lblHighR8.Text = "100"
		lblHighR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		PenVPanel8.BackColor = System.Drawing.Color.White
		PenVPanel8.ForeColor = System.Drawing.Color.White
		PenVPanel8.Location = New System.Drawing.Point(105, 1)
		PenVPanel8.Name = "PenV8"
		PenVPanel8.Size = New System.Drawing.Size(1, 87)
		PenVPanel8.TabIndex = 200
		Pen89.BackColor = System.Drawing.Color.LightGreen
		Pen89.ForeColor = System.Drawing.Color.LightGreen
		Pen89.Location = New System.Drawing.Point(91, 7)
		Pen89.Name = "Pen89"
		Pen89.Size = New System.Drawing.Size(29, 7)
		Pen89.TabIndex = 179
		lblPercentR8.BackColor = System.Drawing.Color.White
		lblPercentR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR8.ForeColor = System.Drawing.Color.Green
		lblPercentR8.Location = New System.Drawing.Point(109, 85)
		lblPercentR8.Name = "lblPercentR8"
		lblPercentR8.Size = New System.Drawing.Size(15, 15)
		lblPercentR8.TabIndex = 156
		lblPercentR8.Text = "%"
		lblPercentR8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		lblPercentL8.BackColor = System.Drawing.Color.White
		lblPercentL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL8.ForeColor = System.Drawing.Color.Green
		lblPercentL8.Location = New System.Drawing.Point(82, 85)
		lblPercentL8.Name = "lblPercentL8"
		lblPercentL8.Size = New System.Drawing.Size(28, 15)
		lblPercentL8.TabIndex = 154
		lblPercentL8.Text = "100"
		lblPercentL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Pen80.BackColor = System.Drawing.Color.LightGreen
		Pen80.ForeColor = System.Drawing.Color.LightGreen
		Pen80.Location = New System.Drawing.Point(91, 79)
		Pen80.Name = "Pen80"
		Pen80.Size = New System.Drawing.Size(29, 7)
		Pen80.TabIndex = 153
		Pen81.BackColor = System.Drawing.Color.LightGreen
		Pen81.ForeColor = System.Drawing.Color.LightGreen
		Pen81.Location = New System.Drawing.Point(91, 71)
		Pen81.Name = "Pen81"
		Pen81.Size = New System.Drawing.Size(29, 7)
		Pen81.TabIndex = 152
		Pen82.BackColor = System.Drawing.Color.LightGreen
		Pen82.ForeColor = System.Drawing.Color.LightGreen
		Pen82.Location = New System.Drawing.Point(91, 63)
		Pen82.Name = "Pen82"
		Pen82.Size = New System.Drawing.Size(29, 7)
		Pen82.TabIndex = 151
		Pen83.BackColor = System.Drawing.Color.LightGreen
		Pen83.ForeColor = System.Drawing.Color.LightGreen
		Pen83.Location = New System.Drawing.Point(91, 55)
		Pen83.Name = "Pen83"
		Pen83.Size = New System.Drawing.Size(29, 7)
		Pen83.TabIndex = 150
		Pen84.BackColor = System.Drawing.Color.LightGreen
		Pen84.ForeColor = System.Drawing.Color.LightGreen
		Pen84.Location = New System.Drawing.Point(91, 47)
		Pen84.Name = "Pen84"
		Pen84.Size = New System.Drawing.Size(29, 7)
		Pen84.TabIndex = 149
		Pen85.BackColor = System.Drawing.Color.LightGreen
		Pen85.ForeColor = System.Drawing.Color.LightGreen
		Pen85.Location = New System.Drawing.Point(91, 39)
		Pen85.Name = "Pen85"
		Pen85.Size = New System.Drawing.Size(29, 7)
		Pen85.TabIndex = 148
		Pen86.BackColor = System.Drawing.Color.LightGreen
		Pen86.ForeColor = System.Drawing.Color.LightGreen
		Pen86.Location = New System.Drawing.Point(91, 31)
		Pen86.Name = "Pen86"
		Pen86.Size = New System.Drawing.Size(29, 7)
		Pen86.TabIndex = 147
		Pen87.BackColor = System.Drawing.Color.LightGreen
		Pen87.ForeColor = System.Drawing.Color.LightGreen
		Pen87.Location = New System.Drawing.Point(91, 23)
		Pen87.Name = "Pen87"
		Pen87.Size = New System.Drawing.Size(29, 7)
		Pen87.TabIndex = 146
		Pen88.BackColor = System.Drawing.Color.LightGreen
		Pen88.ForeColor = System.Drawing.Color.LightGreen
		Pen88.Location = New System.Drawing.Point(91, 15)
		Pen88.Name = "Pen88"
		Pen88.Size = New System.Drawing.Size(29, 7)
		Pen88.TabIndex = 145
		lblValL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL8.ForeColor = System.Drawing.Color.Green
		lblValL8.Location = New System.Drawing.Point(-4, 32)
		lblValL8.Name = "lblValL8"
		lblValL8.Size = New System.Drawing.Size(62, 15)
		lblValL8.TabIndex = 144
		lblValL8.Text = "Value :"
		lblValL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblValR8.BackColor = System.Drawing.Color.White
		lblValR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR8.ForeColor = System.Drawing.Color.Green
		lblValR8.Location = New System.Drawing.Point(54, 32)
		lblValR8.Name = "lblValR8"
		lblValR8.Size = New System.Drawing.Size(35, 15)
		lblValR8.TabIndex = 143
		lblValR8.Text = "0"
		lblValR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL8.ForeColor = System.Drawing.Color.Green
		lblMaxL8.Location = New System.Drawing.Point(-4, 17)
		lblMaxL8.Name = "lblMaxL8"
		lblMaxL8.Size = New System.Drawing.Size(62, 15)
		lblMaxL8.TabIndex = 142
		lblMaxL8.Text = "Max :"
		lblMaxL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxR8.BackColor = System.Drawing.Color.White
		lblMaxR8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR8.ForeColor = System.Drawing.Color.Green
		lblMaxR8.Location = New System.Drawing.Point(54, 17)
		lblMaxR8.Name = "lblMaxR8"
		lblMaxR8.Size = New System.Drawing.Size(35, 15)
		lblMaxR8.TabIndex = 141
		lblMaxR8.Text = "100"
		lblMaxR8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataL8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL8.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL8.Location = New System.Drawing.Point(-4, 2)
		lblDataL8.Name = "lblDataL8"
		lblDataL8.Size = New System.Drawing.Size(62, 15)
		lblDataL8.TabIndex = 140
		lblDataL8.Text = "Data :"
		lblDataL8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		grpPen6.Controls.Add(AxChartPen6)
		grpPen6.Controls.Add(Panel6)
		grpPen6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpPen6.Location = New System.Drawing.Point(451, 260)
		grpPen6.Name = "grpPen6"
		grpPen6.Size = New System.Drawing.Size(439, 125)
		grpPen6.TabIndex = 117
		grpPen6.TabStop = False
		AxChartPen6.DataSource = Nothing
		AxChartPen6.Enabled = True
		AxChartPen6.Location = New System.Drawing.Point(150, 18)
		AxChartPen6.Name = "AxChartPen6"
		AxChartPen6.OcxState = CType(resources.GetObject("AxChartPen6.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen6.Size = New System.Drawing.Size(576, 384)
		AxChartPen6.TabIndex = 112
		Panel6.BackColor = System.Drawing.Color.White
		Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel6.Controls.Add(cmdAlarm6)
		Panel6.Controls.Add(lblLowL6)
		Panel6.Controls.Add(lblLowR6)
		Panel6.Controls.Add(lblHighL6)
		Panel6.Controls.Add(lblHighR6)
		Panel6.Controls.Add(cmdSwitch6)
		Panel6.Controls.Add(cmdPen6)
		Panel6.Controls.Add(PenVPanel6)
		Panel6.Controls.Add(Pen69)
		Panel6.Controls.Add(lblPercentR6)
		Panel6.Controls.Add(lblPercentL6)
		Panel6.Controls.Add(Pen60)
		Panel6.Controls.Add(Pen61)
		Panel6.Controls.Add(Pen62)
		Panel6.Controls.Add(Pen63)
		Panel6.Controls.Add(Pen64)
		Panel6.Controls.Add(Pen65)
		Panel6.Controls.Add(Pen66)
		Panel6.Controls.Add(Pen67)
		Panel6.Controls.Add(Pen68)
		Panel6.Controls.Add(lblValL6)
		Panel6.Controls.Add(lblValR6)
		Panel6.Controls.Add(lblMaxL6)
		Panel6.Controls.Add(lblMaxR6)
		Panel6.Controls.Add(lblDataL6)
		Panel6.Controls.Add(lblDataR6)
		Panel6.Location = New System.Drawing.Point(6, 15)
		Panel6.Name = "Panel6"
		Panel6.Size = New System.Drawing.Size(133, 105)
		Panel6.TabIndex = 111
		lblLowL6.BackColor = System.Drawing.Color.White
		lblLowL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowL6.ForeColor = System.Drawing.Color.Green
		lblLowL6.Location = New System.Drawing.Point(-4, 62)
		lblLowL6.Name = "lblLowL6"
		lblLowL6.Size = New System.Drawing.Size(62, 15)
		lblLowL6.TabIndex = 216
		lblLowL6.Text = "Lo Alarm :"
		lblLowL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblLowR6.BackColor = System.Drawing.Color.White
		lblLowR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowR6.ForeColor = System.Drawing.Color.Green
		lblLowR6.Location = New System.Drawing.Point(54, 62)
		lblLowR6.Name = "lblLowR6"
		lblLowR6.Size = New System.Drawing.Size(35, 15)
		lblLowR6.TabIndex = 215
		lblLowR6.Text = "0"
		lblLowR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighL6.BackColor = System.Drawing.Color.White
		lblHighL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL6.ForeColor = System.Drawing.Color.Green
		lblHighL6.Location = New System.Drawing.Point(-4, 47)
		lblHighL6.Name = "lblHighL6"
		lblHighL6.Size = New System.Drawing.Size(62, 15)
		lblHighL6.TabIndex = 214
		lblHighL6.Text = "Hi Alarm :"
		lblHighL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighR6.BackColor = System.Drawing.Color.White
		lblHighR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR6.ForeColor = System.Drawing.Color.Green
		lblHighR6.Location = New System.Drawing.Point(54, 47)
		lblHighR6.Name = "lblHighR6"
		lblHighR6.Size = New System.Drawing.Size(35, 15)
		lblHighR6.TabIndex = 213
		lblHighR6.Text = "100"
		lblHighR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		PenVPanel6.BackColor = System.Drawing.Color.White
		PenVPanel6.ForeColor = System.Drawing.Color.White
		PenVPanel6.Location = New System.Drawing.Point(105, 1)
		PenVPanel6.Name = "PenV6"
		PenVPanel6.Size = New System.Drawing.Size(1, 87)
		PenVPanel6.TabIndex = 200
		Pen69.BackColor = System.Drawing.Color.LightGreen
		Pen69.ForeColor = System.Drawing.Color.LightGreen
		Pen69.Location = New System.Drawing.Point(91, 7)
		Pen69.Name = "Pen69"
		Pen69.Size = New System.Drawing.Size(29, 7)
		Pen69.TabIndex = 179
		lblPercentR6.BackColor = System.Drawing.Color.White
		lblPercentR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR6.ForeColor = System.Drawing.Color.Green
		lblPercentR6.Location = New System.Drawing.Point(109, 85)
		lblPercentR6.Name = "lblPercentR6"
		lblPercentR6.Size = New System.Drawing.Size(15, 15)
		lblPercentR6.TabIndex = 156
		lblPercentR6.Text = "%"
		lblPercentR6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		lblPercentL6.BackColor = System.Drawing.Color.White
		lblPercentL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL6.ForeColor = System.Drawing.Color.Green
		lblPercentL6.Location = New System.Drawing.Point(82, 85)
		lblPercentL6.Name = "lblPercentL6"
		lblPercentL6.Size = New System.Drawing.Size(28, 15)
		lblPercentL6.TabIndex = 154
		lblPercentL6.Text = "100"
		lblPercentL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Pen60.BackColor = System.Drawing.Color.LightGreen
		Pen60.ForeColor = System.Drawing.Color.LightGreen
		Pen60.Location = New System.Drawing.Point(91, 79)
		Pen60.Name = "Pen60"
		Pen60.Size = New System.Drawing.Size(29, 7)
		Pen60.TabIndex = 153
		Pen61.BackColor = System.Drawing.Color.LightGreen
		Pen61.ForeColor = System.Drawing.Color.LightGreen
		Pen61.Location = New System.Drawing.Point(91, 71)
		Pen61.Name = "Pen61"
		Pen61.Size = New System.Drawing.Size(29, 7)
		Pen61.TabIndex = 152
		Pen62.BackColor = System.Drawing.Color.LightGreen
		Pen62.ForeColor = System.Drawing.Color.LightGreen
		Pen62.Location = New System.Drawing.Point(91, 63)
		Pen62.Name = "Pen62"
		Pen62.Size = New System.Drawing.Size(29, 7)
		Pen62.TabIndex = 151
		Pen63.BackColor = System.Drawing.Color.LightGreen
		Pen63.ForeColor = System.Drawing.Color.LightGreen
		Pen63.Location = New System.Drawing.Point(91, 55)
		Pen63.Name = "Pen63"
		Pen63.Size = New System.Drawing.Size(29, 7)
		Pen63.TabIndex = 150
		Pen64.BackColor = System.Drawing.Color.LightGreen
		Pen64.ForeColor = System.Drawing.Color.LightGreen
		Pen64.Location = New System.Drawing.Point(91, 47)
		Pen64.Name = "Pen64"
		Pen64.Size = New System.Drawing.Size(29, 7)
		Pen64.TabIndex = 149
		Pen65.BackColor = System.Drawing.Color.LightGreen
		Pen65.ForeColor = System.Drawing.Color.LightGreen
		Pen65.Location = New System.Drawing.Point(91, 39)
		Pen65.Name = "Pen65"
		Pen65.Size = New System.Drawing.Size(29, 7)
		Pen65.TabIndex = 148
		Pen66.BackColor = System.Drawing.Color.LightGreen
		Pen66.ForeColor = System.Drawing.Color.LightGreen
		Pen66.Location = New System.Drawing.Point(91, 31)
		Pen66.Name = "Pen66"
		Pen66.Size = New System.Drawing.Size(29, 7)
		Pen66.TabIndex = 147
		Pen67.BackColor = System.Drawing.Color.LightGreen
		Pen67.ForeColor = System.Drawing.Color.LightGreen
		Pen67.Location = New System.Drawing.Point(91, 23)
		Pen67.Name = "Pen67"
		Pen67.Size = New System.Drawing.Size(29, 7)
		Pen67.TabIndex = 146
		Pen68.BackColor = System.Drawing.Color.LightGreen
		Pen68.ForeColor = System.Drawing.Color.LightGreen
		Pen68.Location = New System.Drawing.Point(91, 15)
		Pen68.Name = "Pen68"
		Pen68.Size = New System.Drawing.Size(29, 7)
		Pen68.TabIndex = 145
		lblValL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValL6.ForeColor = System.Drawing.Color.Green
		lblValL6.Location = New System.Drawing.Point(-4, 32)
		lblValL6.Name = "lblValL6"
		lblValL6.Size = New System.Drawing.Size(62, 15)
		lblValL6.TabIndex = 144
		lblValL6.Text = "Value :"
		lblValL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblValR6.BackColor = System.Drawing.Color.White
		lblValR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblValR6.ForeColor = System.Drawing.Color.Green
		lblValR6.Location = New System.Drawing.Point(54, 32)
		lblValR6.Name = "lblValR6"
		lblValR6.Size = New System.Drawing.Size(35, 15)
		lblValR6.TabIndex = 143
		lblValR6.Text = "0"
		lblValR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxL6.ForeColor = System.Drawing.Color.Green
		lblMaxL6.Location = New System.Drawing.Point(-4, 17)
		lblMaxL6.Name = "lblMaxL6"
		lblMaxL6.Size = New System.Drawing.Size(62, 15)
		lblMaxL6.TabIndex = 142
		lblMaxL6.Text = "Max :"
		lblMaxL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblMaxR6.BackColor = System.Drawing.Color.White
		lblMaxR6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblMaxR6.ForeColor = System.Drawing.Color.Green
		lblMaxR6.Location = New System.Drawing.Point(54, 17)
		lblMaxR6.Name = "lblMaxR6"
		lblMaxR6.Size = New System.Drawing.Size(35, 15)
		lblMaxR6.TabIndex = 141
		lblMaxR6.Text = "100"
		lblMaxR6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblDataL6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblDataL6.ForeColor = System.Drawing.Color.MediumBlue
		lblDataL6.Location = New System.Drawing.Point(-4, 2)
		lblDataL6.Name = "lblDataL6"
		lblDataL6.Size = New System.Drawing.Size(62, 15)
		lblDataL6.TabIndex = 140
		lblDataL6.Text = "Data :"
		lblDataL6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		grpPen4.Controls.Add(AxChartPen4)
		grpPen4.Controls.Add(Panel4)
		grpPen4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		grpPen4.Location = New System.Drawing.Point(451, 132)
		grpPen4.Name = "grpPen4"
		grpPen4.Size = New System.Drawing.Size(439, 125)
		grpPen4.TabIndex = 116
		grpPen4.TabStop = False
		AxChartPen4.DataSource = Nothing
		AxChartPen4.Enabled = True
		AxChartPen4.Location = New System.Drawing.Point(150, 18)
		AxChartPen4.Name = "AxChartPen4"
		AxChartPen4.OcxState = CType(resources.GetObject("AxChartPen4.OcxState"), System.Windows.Forms.AxHost.State)
		AxChartPen4.Size = New System.Drawing.Size(576, 384)
		AxChartPen4.TabIndex = 112
		Panel4.BackColor = System.Drawing.Color.White
		Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Panel4.Controls.Add(cmdAlarm4)
		Panel4.Controls.Add(lblLowL4)
		Panel4.Controls.Add(lblLowR4)
		Panel4.Controls.Add(lblHighL4)
		Panel4.Controls.Add(lblHighR4)
		Panel4.Controls.Add(cmdSwitch4)
		Panel4.Controls.Add(cmdPen4)
		Panel4.Controls.Add(PenVPanel4)
		Panel4.Controls.Add(Pen49)
		Panel4.Controls.Add(lblPercentR4)
		Panel4.Controls.Add(lblPercentL4)
		Panel4.Controls.Add(Pen40)
		Panel4.Controls.Add(Pen41)
		Panel4.Controls.Add(Pen42)
		Panel4.Controls.Add(Pen43)
		Panel4.Controls.Add(Pen44)
		Panel4.Controls.Add(Pen45)
		Panel4.Controls.Add(Pen46)
		Panel4.Controls.Add(Pen47)
		Panel4.Controls.Add(Pen48)
		Panel4.Controls.Add(lblValL4)
		Panel4.Controls.Add(lblValR4)
		Panel4.Controls.Add(lblMaxL4)
		Panel4.Controls.Add(lblMaxR4)
		Panel4.Controls.Add(lblDataL4)
		Panel4.Controls.Add(lblDataR4)
		Panel4.Location = New System.Drawing.Point(6, 15)
		Panel4.Name = "Panel4"
		Panel4.Size = New System.Drawing.Size(133, 105)
		Panel4.TabIndex = 111
		lblLowL4.BackColor = System.Drawing.Color.White
		lblLowL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowL4.ForeColor = System.Drawing.Color.Green
		lblLowL4.Location = New System.Drawing.Point(-4, 62)
		lblLowL4.Name = "lblLowL4"
		lblLowL4.Size = New System.Drawing.Size(62, 15)
		lblLowL4.TabIndex = 216
		lblLowL4.Text = "Lo Alarm :"
		lblLowL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblLowR4.BackColor = System.Drawing.Color.White
		lblLowR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblLowR4.ForeColor = System.Drawing.Color.Green
		lblLowR4.Location = New System.Drawing.Point(54, 62)
		lblLowR4.Name = "lblLowR4"
		lblLowR4.Size = New System.Drawing.Size(35, 15)
		lblLowR4.TabIndex = 215
		lblLowR4.Text = "0"
		lblLowR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighL4.BackColor = System.Drawing.Color.White
		lblHighL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighL4.ForeColor = System.Drawing.Color.Green
		lblHighL4.Location = New System.Drawing.Point(-4, 47)
		lblHighL4.Name = "lblHighL4"
		lblHighL4.Size = New System.Drawing.Size(62, 15)
		lblHighL4.TabIndex = 214
		lblHighL4.Text = "Hi Alarm :"
		lblHighL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		lblHighR4.BackColor = System.Drawing.Color.White
		lblHighR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblHighR4.ForeColor = System.Drawing.Color.Green
		lblHighR4.Location = New System.Drawing.Point(54, 47)
		lblHighR4.Name = "lblHighR4"
		lblHighR4.Size = New System.Drawing.Size(35, 15)
		lblHighR4.TabIndex = 213
		lblHighR4.Text = "100"
		lblHighR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		PenVPanel4.BackColor = System.Drawing.Color.White
		PenVPanel4.ForeColor = System.Drawing.Color.White
		PenVPanel4.Location = New System.Drawing.Point(103, 1)
		PenVPanel4.Name = "PenV4"
		PenVPanel4.Size = New System.Drawing.Size(1, 87)
		PenVPanel4.TabIndex = 200
		Pen49.BackColor = System.Drawing.Color.LightGreen
		Pen49.ForeColor = System.Drawing.Color.LightGreen
		Pen49.Location = New System.Drawing.Point(89, 7)
		Pen49.Name = "Pen49"
		Pen49.Size = New System.Drawing.Size(29, 7)
		Pen49.TabIndex = 179
		lblPercentR4.BackColor = System.Drawing.Color.White
		lblPercentR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentR4.ForeColor = System.Drawing.Color.Green
		lblPercentR4.Location = New System.Drawing.Point(109, 85)
		lblPercentR4.Name = "lblPercentR4"
		lblPercentR4.Size = New System.Drawing.Size(15, 15)
		lblPercentR4.TabIndex = 156
		lblPercentR4.Text = "%"
		lblPercentR4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		lblPercentL4.BackColor = System.Drawing.Color.White
		lblPercentL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPercentL4.ForeColor = System.Drawing.Color.Green
		lblPercentL4.Location = New System.Drawing.Point(82, 85)
		lblPercentL4.Name = "lblPercentL4"
	End Sub
#End Region 
End Class
