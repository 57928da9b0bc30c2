Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Me.lblPercentL4.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL4.TabIndex = 154
        Me.lblPercentL4.Text = "100"
        Me.lblPercentL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pen40.BackColor = System.Drawing.Color.LightGreen
        Me.Pen40.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen40.Location = New System.Drawing.Point(89, 79)
        Me.Pen40.Name = "Pen40"
        Me.Pen40.Size = New System.Drawing.Size(29, 7)
        Me.Pen40.TabIndex = 153
        Me.Pen41.BackColor = System.Drawing.Color.LightGreen
        Me.Pen41.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen41.Location = New System.Drawing.Point(89, 71)
        Me.Pen41.Name = "Pen41"
        Me.Pen41.Size = New System.Drawing.Size(29, 7)
        Me.Pen41.TabIndex = 152
        Me.Pen42.BackColor = System.Drawing.Color.LightGreen
        Me.Pen42.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen42.Location = New System.Drawing.Point(89, 63)
        Me.Pen42.Name = "Pen42"
        Me.Pen42.Size = New System.Drawing.Size(29, 7)
        Me.Pen42.TabIndex = 151
        Me.Pen43.BackColor = System.Drawing.Color.LightGreen
        Me.Pen43.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen43.Location = New System.Drawing.Point(89, 55)
        Me.Pen43.Name = "Pen43"
        Me.Pen43.Size = New System.Drawing.Size(29, 7)
        Me.Pen43.TabIndex = 150
        Me.Pen44.BackColor = System.Drawing.Color.LightGreen
        Me.Pen44.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen44.Location = New System.Drawing.Point(89, 47)
        Me.Pen44.Name = "Pen44"
        Me.Pen44.Size = New System.Drawing.Size(29, 7)
        Me.Pen44.TabIndex = 149
        Me.Pen45.BackColor = System.Drawing.Color.LightGreen
        Me.Pen45.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen45.Location = New System.Drawing.Point(89, 39)
        Me.Pen45.Name = "Pen45"
        Me.Pen45.Size = New System.Drawing.Size(29, 7)
        Me.Pen45.TabIndex = 148
        Me.Pen46.BackColor = System.Drawing.Color.LightGreen
        Me.Pen46.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen46.Location = New System.Drawing.Point(89, 31)
        Me.Pen46.Name = "Pen46"
        Me.Pen46.Size = New System.Drawing.Size(29, 7)
        Me.Pen46.TabIndex = 147
        Me.Pen47.BackColor = System.Drawing.Color.LightGreen
        Me.Pen47.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen47.Location = New System.Drawing.Point(89, 23)
        Me.Pen47.Name = "Pen47"
        Me.Pen47.Size = New System.Drawing.Size(29, 7)
        Me.Pen47.TabIndex = 146
        Me.Pen48.BackColor = System.Drawing.Color.LightGreen
        Me.Pen48.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen48.Location = New System.Drawing.Point(89, 15)
        Me.Pen48.Name = "Pen48"
        Me.Pen48.Size = New System.Drawing.Size(29, 7)
        Me.Pen48.TabIndex = 145
        Me.lblValL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL4.ForeColor = System.Drawing.Color.Green
        Me.lblValL4.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL4.Name = "lblValL4"
        Me.lblValL4.Size = New System.Drawing.Size(62, 15)
        Me.lblValL4.TabIndex = 144
        Me.lblValL4.Text = "Value :"
        Me.lblValL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR4.BackColor = System.Drawing.Color.White
        Me.lblValR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR4.ForeColor = System.Drawing.Color.Green
        Me.lblValR4.Location = New System.Drawing.Point(54, 32)
        Me.lblValR4.Name = "lblValR4"
        Me.lblValR4.Size = New System.Drawing.Size(35, 15)
        Me.lblValR4.TabIndex = 143
        Me.lblValR4.Text = "0"
        Me.lblValR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL4.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL4.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL4.Name = "lblMaxL4"
        Me.lblMaxL4.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL4.TabIndex = 142
        Me.lblMaxL4.Text = "Max :"
        Me.lblMaxL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR4.BackColor = System.Drawing.Color.White
        Me.lblMaxR4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR4.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR4.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR4.Name = "lblMaxR4"
        Me.lblMaxR4.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR4.TabIndex = 141
        Me.lblMaxR4.Text = "100"
        Me.lblMaxR4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL4.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL4.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL4.Name = "lblDataL4"
        Me.lblDataL4.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL4.TabIndex = 140
        Me.lblDataL4.Text = "Data :"
        Me.lblDataL4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPen2.Controls.Add(Me.AxChartPen2)
        Me.grpPen2.Controls.Add(Me.Panel2)
        Me.grpPen2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen2.Location = New System.Drawing.Point(451, 4)
        Me.grpPen2.Name = "grpPen2"
        Me.grpPen2.Size = New System.Drawing.Size(439, 125)
        Me.grpPen2.TabIndex = 115
        Me.grpPen2.TabStop = False
        Me.grpPen2.Text = " Pen 2 "
        Me.AxChartPen2.DataSource = Nothing
        Me.AxChartPen2.Enabled = True
        Me.AxChartPen2.Location = New System.Drawing.Point(150, 18)
        Me.AxChartPen2.Name = "AxChartPen2"
        Me.AxChartPen2.OcxState = CType(resources.GetObject("AxChartPen2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen2.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen2.TabIndex = 112
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmdAlarm2)
        Me.Panel2.Controls.Add(Me.lblLowL2)
        Me.Panel2.Controls.Add(Me.lblLowR2)
        Me.Panel2.Controls.Add(Me.lblHighL2)
        Me.Panel2.Controls.Add(Me.lblHighR2)
        Me.Panel2.Controls.Add(Me.cmdSwitch2)
        Me.Panel2.Controls.Add(Me.cmdPen2)
        Me.Panel2.Controls.Add(Me.PenVPanel2)
        Me.Panel2.Controls.Add(Me.Pen29)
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
        Me.Panel2.Location = New System.Drawing.Point(6, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(133, 105)
        Me.Panel2.TabIndex = 111
        Me.lblLowL2.BackColor = System.Drawing.Color.White
        Me.lblLowL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL2.ForeColor = System.Drawing.Color.Green
        Me.lblLowL2.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL2.Name = "lblLowL2"
        Me.lblLowL2.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL2.TabIndex = 216
        Me.lblLowL2.Text = "Lo Alarm :"
        Me.lblLowL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLowR2.BackColor = System.Drawing.Color.White
        Me.lblLowR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR2.ForeColor = System.Drawing.Color.Green
        Me.lblLowR2.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR2.Name = "lblLowR2"
        Me.lblLowR2.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR2.TabIndex = 215
        Me.lblLowR2.Text = "0"
        Me.lblLowR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighL2.BackColor = System.Drawing.Color.White
        Me.lblHighL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL2.ForeColor = System.Drawing.Color.Green
        Me.lblHighL2.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL2.Name = "lblHighL2"
        Me.lblHighL2.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL2.TabIndex = 214
        Me.lblHighL2.Text = "Hi Alarm :"
        Me.lblHighL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighR2.BackColor = System.Drawing.Color.White
        Me.lblHighR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR2.ForeColor = System.Drawing.Color.Green
        Me.lblHighR2.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR2.Name = "lblHighR2"
        Me.lblHighR2.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR2.TabIndex = 213
        Me.lblHighR2.Text = "100"
        Me.lblHighR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PenVPanel2.BackColor = System.Drawing.Color.White
        Me.PenVPanel2.ForeColor = System.Drawing.Color.White
        Me.PenVPanel2.Location = New System.Drawing.Point(103, -1)
        Me.PenVPanel2.Name = "PenV2"
        Me.PenVPanel2.Size = New System.Drawing.Size(1, 87)
        Me.PenVPanel2.TabIndex = 200
        Me.Pen29.BackColor = System.Drawing.Color.LightGreen
        Me.Pen29.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen29.Location = New System.Drawing.Point(89, 5)
        Me.Pen29.Name = "Pen29"
        Me.Pen29.Size = New System.Drawing.Size(29, 7)
        Me.Pen29.TabIndex = 179
        Me.lblPercentR2.BackColor = System.Drawing.Color.White
        Me.lblPercentR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR2.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR2.Location = New System.Drawing.Point(109, 85)
        Me.lblPercentR2.Name = "lblPercentR2"
        Me.lblPercentR2.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR2.TabIndex = 156
        Me.lblPercentR2.Text = "%"
        Me.lblPercentR2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPercentL2.BackColor = System.Drawing.Color.White
        Me.lblPercentL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL2.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL2.Location = New System.Drawing.Point(82, 85)
        Me.lblPercentL2.Name = "lblPercentL2"
        Me.lblPercentL2.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL2.TabIndex = 154
        Me.lblPercentL2.Text = "100"
        Me.lblPercentL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pen20.BackColor = System.Drawing.Color.LightGreen
        Me.Pen20.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen20.Location = New System.Drawing.Point(89, 77)
        Me.Pen20.Name = "Pen20"
        Me.Pen20.Size = New System.Drawing.Size(29, 7)
        Me.Pen20.TabIndex = 153
        Me.Pen21.BackColor = System.Drawing.Color.LightGreen
        Me.Pen21.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen21.Location = New System.Drawing.Point(89, 69)
        Me.Pen21.Name = "Pen21"
        Me.Pen21.Size = New System.Drawing.Size(29, 7)
        Me.Pen21.TabIndex = 152
        Me.Pen22.BackColor = System.Drawing.Color.LightGreen
        Me.Pen22.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen22.Location = New System.Drawing.Point(89, 61)
        Me.Pen22.Name = "Pen22"
        Me.Pen22.Size = New System.Drawing.Size(29, 7)
        Me.Pen22.TabIndex = 151
        Me.Pen23.BackColor = System.Drawing.Color.LightGreen
        Me.Pen23.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen23.Location = New System.Drawing.Point(89, 53)
        Me.Pen23.Name = "Pen23"
        Me.Pen23.Size = New System.Drawing.Size(29, 7)
        Me.Pen23.TabIndex = 150
        Me.Pen24.BackColor = System.Drawing.Color.LightGreen
        Me.Pen24.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen24.Location = New System.Drawing.Point(89, 45)
        Me.Pen24.Name = "Pen24"
        Me.Pen24.Size = New System.Drawing.Size(29, 7)
        Me.Pen24.TabIndex = 149
        Me.Pen25.BackColor = System.Drawing.Color.LightGreen
        Me.Pen25.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen25.Location = New System.Drawing.Point(89, 37)
        Me.Pen25.Name = "Pen25"
        Me.Pen25.Size = New System.Drawing.Size(29, 7)
        Me.Pen25.TabIndex = 148
        Me.Pen26.BackColor = System.Drawing.Color.LightGreen
        Me.Pen26.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen26.Location = New System.Drawing.Point(89, 29)
        Me.Pen26.Name = "Pen26"
        Me.Pen26.Size = New System.Drawing.Size(29, 7)
        Me.Pen26.TabIndex = 147
        Me.Pen27.BackColor = System.Drawing.Color.LightGreen
        Me.Pen27.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen27.Location = New System.Drawing.Point(89, 21)
        Me.Pen27.Name = "Pen27"
        Me.Pen27.Size = New System.Drawing.Size(29, 7)
        Me.Pen27.TabIndex = 146
        Me.Pen28.BackColor = System.Drawing.Color.LightGreen
        Me.Pen28.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen28.Location = New System.Drawing.Point(89, 13)
        Me.Pen28.Name = "Pen28"
        Me.Pen28.Size = New System.Drawing.Size(29, 7)
        Me.Pen28.TabIndex = 145
        Me.lblValL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL2.ForeColor = System.Drawing.Color.Green
        Me.lblValL2.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL2.Name = "lblValL2"
        Me.lblValL2.Size = New System.Drawing.Size(62, 15)
        Me.lblValL2.TabIndex = 144
        Me.lblValL2.Text = "Value :"
        Me.lblValL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR2.BackColor = System.Drawing.Color.White
        Me.lblValR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR2.ForeColor = System.Drawing.Color.Green
        Me.lblValR2.Location = New System.Drawing.Point(54, 32)
        Me.lblValR2.Name = "lblValR2"
        Me.lblValR2.Size = New System.Drawing.Size(35, 15)
        Me.lblValR2.TabIndex = 143
        Me.lblValR2.Text = "0"
        Me.lblValR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL2.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL2.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL2.Name = "lblMaxL2"
        Me.lblMaxL2.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL2.TabIndex = 142
        Me.lblMaxL2.Text = "Max :"
        Me.lblMaxL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR2.BackColor = System.Drawing.Color.White
        Me.lblMaxR2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR2.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR2.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR2.Name = "lblMaxR2"
        Me.lblMaxR2.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR2.TabIndex = 141
        Me.lblMaxR2.Text = "100"
        Me.lblMaxR2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL2.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL2.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL2.Name = "lblDataL2"
        Me.lblDataL2.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL2.TabIndex = 140
        Me.lblDataL2.Text = "Data :"
        Me.lblDataL2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPen7.Controls.Add(Me.AxChartPen7)
        Me.grpPen7.Controls.Add(Me.Panel7)
        Me.grpPen7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen7.Location = New System.Drawing.Point(6, 388)
        Me.grpPen7.Name = "grpPen7"
        Me.grpPen7.Size = New System.Drawing.Size(439, 125)
        Me.grpPen7.TabIndex = 114
        Me.grpPen7.TabStop = False
        Me.grpPen7.Text = " Pen 7 "
        Me.AxChartPen7.DataSource = Nothing
        Me.AxChartPen7.Enabled = True
        Me.AxChartPen7.Location = New System.Drawing.Point(150, 18)
        Me.AxChartPen7.Name = "AxChartPen7"
        Me.AxChartPen7.OcxState = CType(resources.GetObject("AxChartPen7.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen7.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen7.TabIndex = 110
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.cmdAlarm7)
        Me.Panel7.Controls.Add(Me.lblLowL7)
        Me.Panel7.Controls.Add(Me.lblLowR7)
        Me.Panel7.Controls.Add(Me.lblHighL7)
        Me.Panel7.Controls.Add(Me.lblHighR7)
        Me.Panel7.Controls.Add(Me.cmdSwitch7)
        Me.Panel7.Controls.Add(Me.cmdPen7)
        Me.Panel7.Controls.Add(Me.PenVPanel7)
        Me.Panel7.Controls.Add(Me.Pen79)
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
        Me.Panel7.Location = New System.Drawing.Point(6, 15)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(133, 105)
        Me.Panel7.TabIndex = 109
        Me.lblLowL7.BackColor = System.Drawing.Color.White
        Me.lblLowL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL7.ForeColor = System.Drawing.Color.Green
        Me.lblLowL7.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL7.Name = "lblLowL7"
        Me.lblLowL7.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL7.TabIndex = 216
        Me.lblLowL7.Text = "Lo Alarm :"
        Me.lblLowL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLowR7.BackColor = System.Drawing.Color.White
        Me.lblLowR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR7.ForeColor = System.Drawing.Color.Green
        Me.lblLowR7.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR7.Name = "lblLowR7"
        Me.lblLowR7.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR7.TabIndex = 215
        Me.lblLowR7.Text = "0"
        Me.lblLowR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighL7.BackColor = System.Drawing.Color.White
        Me.lblHighL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL7.ForeColor = System.Drawing.Color.Green
        Me.lblHighL7.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL7.Name = "lblHighL7"
        Me.lblHighL7.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL7.TabIndex = 214
        Me.lblHighL7.Text = "Hi Alarm :"
        Me.lblHighL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighR7.BackColor = System.Drawing.Color.White
        Me.lblHighR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR7.ForeColor = System.Drawing.Color.Green
        Me.lblHighR7.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR7.Name = "lblHighR7"
        Me.lblHighR7.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR7.TabIndex = 213
        Me.lblHighR7.Text = "100"
        Me.lblHighR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PenVPanel7.BackColor = System.Drawing.Color.White
        Me.PenVPanel7.ForeColor = System.Drawing.Color.White
        Me.PenVPanel7.Location = New System.Drawing.Point(105, 1)
        Me.PenVPanel7.Name = "PenV7"
        Me.PenVPanel7.Size = New System.Drawing.Size(1, 87)
        Me.PenVPanel7.TabIndex = 200
        Me.Pen79.BackColor = System.Drawing.Color.LightGreen
        Me.Pen79.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen79.Location = New System.Drawing.Point(91, 7)
        Me.Pen79.Name = "Pen79"
        Me.Pen79.Size = New System.Drawing.Size(29, 7)
        Me.Pen79.TabIndex = 178
        Me.lblPercentR7.BackColor = System.Drawing.Color.White
        Me.lblPercentR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR7.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR7.Location = New System.Drawing.Point(109, 85)
        Me.lblPercentR7.Name = "lblPercentR7"
        Me.lblPercentR7.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR7.TabIndex = 175
        Me.lblPercentR7.Text = "%"
        Me.lblPercentR7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPercentL7.BackColor = System.Drawing.Color.White
        Me.lblPercentL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL7.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL7.Location = New System.Drawing.Point(82, 85)
        Me.lblPercentL7.Name = "lblPercentL7"
        Me.lblPercentL7.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL7.TabIndex = 174
        Me.lblPercentL7.Text = "100"
        Me.lblPercentL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pen70.BackColor = System.Drawing.Color.LightGreen
        Me.Pen70.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen70.Location = New System.Drawing.Point(91, 79)
        Me.Pen70.Name = "Pen70"
        Me.Pen70.Size = New System.Drawing.Size(29, 7)
        Me.Pen70.TabIndex = 173
        Me.Pen71.BackColor = System.Drawing.Color.LightGreen
        Me.Pen71.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen71.Location = New System.Drawing.Point(91, 71)
        Me.Pen71.Name = "Pen71"
        Me.Pen71.Size = New System.Drawing.Size(29, 7)
        Me.Pen71.TabIndex = 172
        Me.Pen72.BackColor = System.Drawing.Color.LightGreen
        Me.Pen72.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen72.Location = New System.Drawing.Point(91, 63)
        Me.Pen72.Name = "Pen72"
        Me.Pen72.Size = New System.Drawing.Size(29, 7)
        Me.Pen72.TabIndex = 171
        Me.Pen73.BackColor = System.Drawing.Color.LightGreen
        Me.Pen73.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen73.Location = New System.Drawing.Point(91, 55)
        Me.Pen73.Name = "Pen73"
        Me.Pen73.Size = New System.Drawing.Size(29, 7)
        Me.Pen73.TabIndex = 170
        Me.Pen74.BackColor = System.Drawing.Color.LightGreen
        Me.Pen74.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen74.Location = New System.Drawing.Point(91, 47)
        Me.Pen74.Name = "Pen74"
        Me.Pen74.Size = New System.Drawing.Size(29, 7)
        Me.Pen74.TabIndex = 169
        Me.Pen75.BackColor = System.Drawing.Color.LightGreen
        Me.Pen75.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen75.Location = New System.Drawing.Point(91, 39)
        Me.Pen75.Name = "Pen75"
        Me.Pen75.Size = New System.Drawing.Size(29, 7)
        Me.Pen75.TabIndex = 168
        Me.Pen76.BackColor = System.Drawing.Color.LightGreen
        Me.Pen76.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen76.Location = New System.Drawing.Point(91, 31)
        Me.Pen76.Name = "Pen76"
        Me.Pen76.Size = New System.Drawing.Size(29, 7)
        Me.Pen76.TabIndex = 167
        Me.Pen77.BackColor = System.Drawing.Color.LightGreen
        Me.Pen77.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen77.Location = New System.Drawing.Point(91, 23)
        Me.Pen77.Name = "Pen77"
        Me.Pen77.Size = New System.Drawing.Size(29, 7)
        Me.Pen77.TabIndex = 166
        Me.Pen78.BackColor = System.Drawing.Color.LightGreen
        Me.Pen78.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen78.Location = New System.Drawing.Point(91, 15)
        Me.Pen78.Name = "Pen78"
        Me.Pen78.Size = New System.Drawing.Size(29, 7)
        Me.Pen78.TabIndex = 165
        Me.lblValL7.BackColor = System.Drawing.Color.White
        Me.lblValL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL7.ForeColor = System.Drawing.Color.Green
        Me.lblValL7.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL7.Name = "lblValL7"
        Me.lblValL7.Size = New System.Drawing.Size(62, 15)
        Me.lblValL7.TabIndex = 144
        Me.lblValL7.Text = "Value :"
        Me.lblValL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR7.BackColor = System.Drawing.Color.White
        Me.lblValR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR7.ForeColor = System.Drawing.Color.Green
        Me.lblValR7.Location = New System.Drawing.Point(54, 32)
        Me.lblValR7.Name = "lblValR7"
        Me.lblValR7.Size = New System.Drawing.Size(35, 15)
        Me.lblValR7.TabIndex = 143
        Me.lblValR7.Text = "0"
        Me.lblValR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL7.BackColor = System.Drawing.Color.White
        Me.lblMaxL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL7.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL7.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL7.Name = "lblMaxL7"
        Me.lblMaxL7.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL7.TabIndex = 142
        Me.lblMaxL7.Text = "Max :"
        Me.lblMaxL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR7.BackColor = System.Drawing.Color.White
        Me.lblMaxR7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR7.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR7.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR7.Name = "lblMaxR7"
        Me.lblMaxR7.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR7.TabIndex = 141
        Me.lblMaxR7.Text = "100"
        Me.lblMaxR7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL7.BackColor = System.Drawing.Color.White
        Me.lblDataL7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL7.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL7.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL7.Name = "lblDataL7"
        Me.lblDataL7.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL7.TabIndex = 140
        Me.lblDataL7.Text = "Data :"
        Me.lblDataL7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPen5.Controls.Add(Me.AxChartPen5)
        Me.grpPen5.Controls.Add(Me.Panel5)
        Me.grpPen5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen5.Location = New System.Drawing.Point(6, 260)
        Me.grpPen5.Name = "grpPen5"
        Me.grpPen5.Size = New System.Drawing.Size(439, 125)
        Me.grpPen5.TabIndex = 113
        Me.grpPen5.TabStop = False
        Me.grpPen5.Text = " Pen 5 "
        Me.AxChartPen5.DataSource = Nothing
        Me.AxChartPen5.Enabled = True
        Me.AxChartPen5.Location = New System.Drawing.Point(150, 17)
        Me.AxChartPen5.Name = "AxChartPen5"
        Me.AxChartPen5.OcxState = CType(resources.GetObject("AxChartPen5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen5.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen5.TabIndex = 110
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.cmdAlarm5)
        Me.Panel5.Controls.Add(Me.lblLowL5)
        Me.Panel5.Controls.Add(Me.lblLowR5)
        Me.Panel5.Controls.Add(Me.lblHighL5)
        Me.Panel5.Controls.Add(Me.lblHighR5)
        Me.Panel5.Controls.Add(Me.cmdSwitch5)
        Me.Panel5.Controls.Add(Me.cmdPen5)
        Me.Panel5.Controls.Add(Me.PenVPanel5)
        Me.Panel5.Controls.Add(Me.Pen59)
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
        Me.Panel5.Location = New System.Drawing.Point(6, 15)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(133, 105)
        Me.Panel5.TabIndex = 109
        Me.lblLowL5.BackColor = System.Drawing.Color.White
        Me.lblLowL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL5.ForeColor = System.Drawing.Color.Green
        Me.lblLowL5.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL5.Name = "lblLowL5"
        Me.lblLowL5.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL5.TabIndex = 216
        Me.lblLowL5.Text = "Lo Alarm :"
        Me.lblLowL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLowR5.BackColor = System.Drawing.Color.White
        Me.lblLowR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR5.ForeColor = System.Drawing.Color.Green
        Me.lblLowR5.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR5.Name = "lblLowR5"
        Me.lblLowR5.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR5.TabIndex = 215
        Me.lblLowR5.Text = "0"
        Me.lblLowR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighL5.BackColor = System.Drawing.Color.White
        Me.lblHighL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL5.ForeColor = System.Drawing.Color.Green
        Me.lblHighL5.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL5.Name = "lblHighL5"
        Me.lblHighL5.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL5.TabIndex = 214
        Me.lblHighL5.Text = "Hi Alarm :"
        Me.lblHighL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighR5.BackColor = System.Drawing.Color.White
        Me.lblHighR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR5.ForeColor = System.Drawing.Color.Green
        Me.lblHighR5.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR5.Name = "lblHighR5"
        Me.lblHighR5.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR5.TabIndex = 213
        Me.lblHighR5.Text = "100"
        Me.lblHighR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PenVPanel5.BackColor = System.Drawing.Color.White
        Me.PenVPanel5.ForeColor = System.Drawing.Color.White
        Me.PenVPanel5.Location = New System.Drawing.Point(105, 1)
        Me.PenVPanel5.Name = "PenV5"
        Me.PenVPanel5.Size = New System.Drawing.Size(1, 87)
        Me.PenVPanel5.TabIndex = 200
        Me.Pen59.BackColor = System.Drawing.Color.LightGreen
        Me.Pen59.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen59.Location = New System.Drawing.Point(91, 7)
        Me.Pen59.Name = "Pen59"
        Me.Pen59.Size = New System.Drawing.Size(29, 7)
        Me.Pen59.TabIndex = 178
        Me.lblPercentR5.BackColor = System.Drawing.Color.White
        Me.lblPercentR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR5.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR5.Location = New System.Drawing.Point(109, 85)
        Me.lblPercentR5.Name = "lblPercentR5"
        Me.lblPercentR5.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR5.TabIndex = 175
        Me.lblPercentR5.Text = "%"
        Me.lblPercentR5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPercentL5.BackColor = System.Drawing.Color.White
        Me.lblPercentL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL5.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL5.Location = New System.Drawing.Point(82, 85)
        Me.lblPercentL5.Name = "lblPercentL5"
        Me.lblPercentL5.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL5.TabIndex = 174
        Me.lblPercentL5.Text = "100"
        Me.lblPercentL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pen50.BackColor = System.Drawing.Color.LightGreen
        Me.Pen50.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen50.Location = New System.Drawing.Point(91, 79)
        Me.Pen50.Name = "Pen50"
        Me.Pen50.Size = New System.Drawing.Size(29, 7)
        Me.Pen50.TabIndex = 173
        Me.Pen51.BackColor = System.Drawing.Color.LightGreen
        Me.Pen51.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen51.Location = New System.Drawing.Point(91, 71)
        Me.Pen51.Name = "Pen51"
        Me.Pen51.Size = New System.Drawing.Size(29, 7)
        Me.Pen51.TabIndex = 172
        Me.Pen52.BackColor = System.Drawing.Color.LightGreen
        Me.Pen52.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen52.Location = New System.Drawing.Point(91, 63)
        Me.Pen52.Name = "Pen52"
        Me.Pen52.Size = New System.Drawing.Size(29, 7)
        Me.Pen52.TabIndex = 171
        Me.Pen53.BackColor = System.Drawing.Color.LightGreen
        Me.Pen53.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen53.Location = New System.Drawing.Point(91, 55)
        Me.Pen53.Name = "Pen53"
        Me.Pen53.Size = New System.Drawing.Size(29, 7)
        Me.Pen53.TabIndex = 170
        Me.Pen54.BackColor = System.Drawing.Color.LightGreen
        Me.Pen54.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen54.Location = New System.Drawing.Point(91, 47)
        Me.Pen54.Name = "Pen54"
        Me.Pen54.Size = New System.Drawing.Size(29, 7)
        Me.Pen54.TabIndex = 169
        Me.Pen55.BackColor = System.Drawing.Color.LightGreen
        Me.Pen55.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen55.Location = New System.Drawing.Point(91, 39)
        Me.Pen55.Name = "Pen55"
        Me.Pen55.Size = New System.Drawing.Size(29, 7)
        Me.Pen55.TabIndex = 168
        Me.Pen56.BackColor = System.Drawing.Color.LightGreen
        Me.Pen56.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen56.Location = New System.Drawing.Point(91, 31)
        Me.Pen56.Name = "Pen56"
        Me.Pen56.Size = New System.Drawing.Size(29, 7)
        Me.Pen56.TabIndex = 167
        Me.Pen57.BackColor = System.Drawing.Color.LightGreen
        Me.Pen57.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen57.Location = New System.Drawing.Point(91, 23)
        Me.Pen57.Name = "Pen57"
        Me.Pen57.Size = New System.Drawing.Size(29, 7)
        Me.Pen57.TabIndex = 166
        Me.Pen58.BackColor = System.Drawing.Color.LightGreen
        Me.Pen58.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen58.Location = New System.Drawing.Point(91, 15)
        Me.Pen58.Name = "Pen58"
        Me.Pen58.Size = New System.Drawing.Size(29, 7)
        Me.Pen58.TabIndex = 165
        Me.lblValL5.BackColor = System.Drawing.Color.White
        Me.lblValL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL5.ForeColor = System.Drawing.Color.Green
        Me.lblValL5.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL5.Name = "lblValL5"
        Me.lblValL5.Size = New System.Drawing.Size(62, 15)
        Me.lblValL5.TabIndex = 144
        Me.lblValL5.Text = "Value :"
        Me.lblValL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR5.BackColor = System.Drawing.Color.White
        Me.lblValR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR5.ForeColor = System.Drawing.Color.Green
        Me.lblValR5.Location = New System.Drawing.Point(54, 32)
        Me.lblValR5.Name = "lblValR5"
        Me.lblValR5.Size = New System.Drawing.Size(35, 15)
        Me.lblValR5.TabIndex = 143
        Me.lblValR5.Text = "0"
        Me.lblValR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL5.BackColor = System.Drawing.Color.White
        Me.lblMaxL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL5.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL5.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL5.Name = "lblMaxL5"
        Me.lblMaxL5.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL5.TabIndex = 142
        Me.lblMaxL5.Text = "Max :"
        Me.lblMaxL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR5.BackColor = System.Drawing.Color.White
        Me.lblMaxR5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR5.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR5.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR5.Name = "lblMaxR5"
        Me.lblMaxR5.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR5.TabIndex = 141
        Me.lblMaxR5.Text = "100"
        Me.lblMaxR5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL5.BackColor = System.Drawing.Color.White
        Me.lblDataL5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL5.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL5.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL5.Name = "lblDataL5"
        Me.lblDataL5.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL5.TabIndex = 140
        Me.lblDataL5.Text = "Data :"
        Me.lblDataL5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPen3.Controls.Add(Me.AxChartPen3)
        Me.grpPen3.Controls.Add(Me.Panel3)
        Me.grpPen3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen3.Location = New System.Drawing.Point(6, 132)
        Me.grpPen3.Name = "grpPen3"
        Me.grpPen3.Size = New System.Drawing.Size(439, 125)
        Me.grpPen3.TabIndex = 112
        Me.grpPen3.TabStop = False
        Me.grpPen3.Text = " Pen 3 "
        Me.AxChartPen3.DataSource = Nothing
        Me.AxChartPen3.Enabled = True
        Me.AxChartPen3.Location = New System.Drawing.Point(150, 18)
        Me.AxChartPen3.Name = "AxChartPen3"
        Me.AxChartPen3.OcxState = CType(resources.GetObject("AxChartPen3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen3.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen3.TabIndex = 110
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.cmdAlarm3)
        Me.Panel3.Controls.Add(Me.lblLowL3)
        Me.Panel3.Controls.Add(Me.lblLowR3)
        Me.Panel3.Controls.Add(Me.lblHighL3)
        Me.Panel3.Controls.Add(Me.lblHighR3)
        Me.Panel3.Controls.Add(Me.cmdSwitch3)
        Me.Panel3.Controls.Add(Me.cmdPen3)
        Me.Panel3.Controls.Add(Me.PenV3)
        Me.Panel3.Controls.Add(Me.Pen39)
        Me.Panel3.Controls.Add(Me.Pen30)
        Me.Panel3.Controls.Add(Me.Pen31)
        Me.Panel3.Controls.Add(Me.Pen32)
        Me.Panel3.Controls.Add(Me.Pen33)
        Me.Panel3.Controls.Add(Me.Pen34)
        Me.Panel3.Controls.Add(Me.PenPanel35)
        Me.Panel3.Controls.Add(Me.PenPanel36)
        Me.Panel3.Controls.Add(Me.PenPanel37)
        Me.Panel3.Controls.Add(Me.PenPanel38)
        Me.Panel3.Controls.Add(Me.lblPercentR3)
        Me.Panel3.Controls.Add(Me.lblPercentL3)
        Me.Panel3.Controls.Add(Me.lblValL3)
        Me.Panel3.Controls.Add(Me.lblValR3)
        Me.Panel3.Controls.Add(Me.lblMaxL3)
        Me.Panel3.Controls.Add(Me.lblMaxR3)
        Me.Panel3.Controls.Add(Me.lblDataL3)
        Me.Panel3.Controls.Add(Me.lblDataR3)
        Me.Panel3.ForeColor = System.Drawing.Color.Red
        Me.Panel3.Location = New System.Drawing.Point(6, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(133, 105)
        Me.Panel3.TabIndex = 109
        Me.lblLowL3.BackColor = System.Drawing.Color.White
        Me.lblLowL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL3.ForeColor = System.Drawing.Color.Green
        Me.lblLowL3.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL3.Name = "lblLowL3"
        Me.lblLowL3.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL3.TabIndex = 216
        Me.lblLowL3.Text = "Lo Alarm :"
    End Sub
#End Region
End Class
