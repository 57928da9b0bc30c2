Partial Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalogInfo))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.lblLowL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLowR3.BackColor = System.Drawing.Color.White
        Me.lblLowR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR3.ForeColor = System.Drawing.Color.Green
        Me.lblLowR3.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR3.Name = "lblLowR3"
        Me.lblLowR3.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR3.TabIndex = 215
        Me.lblLowR3.Text = "0"
        Me.lblLowR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighL3.BackColor = System.Drawing.Color.White
        Me.lblHighL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL3.ForeColor = System.Drawing.Color.Green
        Me.lblHighL3.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL3.Name = "lblHighL3"
        Me.lblHighL3.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL3.TabIndex = 214
        Me.lblHighL3.Text = "Hi Alarm :"
        Me.lblHighL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighR3.BackColor = System.Drawing.Color.White
        Me.lblHighR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR3.ForeColor = System.Drawing.Color.Green
        Me.lblHighR3.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR3.Name = "lblHighR3"
        Me.lblHighR3.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR3.TabIndex = 213
        Me.lblHighR3.Text = "100"
        Me.lblHighR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PenV3.BackColor = System.Drawing.Color.White
        Me.PenV3.ForeColor = System.Drawing.Color.White
        Me.PenV3.Location = New System.Drawing.Point(103, 1)
        Me.PenV3.Name = "PenV3"
        Me.PenV3.Size = New System.Drawing.Size(1, 87)
        Me.PenV3.TabIndex = 199
        Me.Pen39.BackColor = System.Drawing.Color.LightGreen
        Me.Pen39.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen39.Location = New System.Drawing.Point(89, 7)
        Me.Pen39.Name = "Pen39"
        Me.Pen39.Size = New System.Drawing.Size(29, 7)
        Me.Pen39.TabIndex = 198
        Me.Pen30.BackColor = System.Drawing.Color.LightGreen
        Me.Pen30.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen30.Location = New System.Drawing.Point(89, 79)
        Me.Pen30.Name = "Pen30"
        Me.Pen30.Size = New System.Drawing.Size(29, 7)
        Me.Pen30.TabIndex = 197
        Me.Pen31.BackColor = System.Drawing.Color.LightGreen
        Me.Pen31.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen31.Location = New System.Drawing.Point(89, 71)
        Me.Pen31.Name = "Pen31"
        Me.Pen31.Size = New System.Drawing.Size(29, 7)
        Me.Pen31.TabIndex = 196
        Me.Pen32.BackColor = System.Drawing.Color.LightGreen
        Me.Pen32.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen32.Location = New System.Drawing.Point(89, 63)
        Me.Pen32.Name = "Pen32"
        Me.Pen32.Size = New System.Drawing.Size(29, 7)
        Me.Pen32.TabIndex = 195
        Me.Pen33.BackColor = System.Drawing.Color.LightGreen
        Me.Pen33.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen33.Location = New System.Drawing.Point(89, 55)
        Me.Pen33.Name = "Pen33"
        Me.Pen33.Size = New System.Drawing.Size(29, 7)
        Me.Pen33.TabIndex = 194
        Me.Pen34.BackColor = System.Drawing.Color.LightGreen
        Me.Pen34.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen34.Location = New System.Drawing.Point(89, 47)
        Me.Pen34.Name = "Pen34"
        Me.Pen34.Size = New System.Drawing.Size(29, 7)
        Me.Pen34.TabIndex = 193
        Me.PenPanel35.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel35.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel35.Location = New System.Drawing.Point(89, 39)
        Me.PenPanel35.Name = "Pen35"
        Me.PenPanel35.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel35.TabIndex = 192
        Me.PenPanel36.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel36.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel36.Location = New System.Drawing.Point(89, 31)
        Me.PenPanel36.Name = "Pen36"
        Me.PenPanel36.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel36.TabIndex = 191
        Me.PenPanel37.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel37.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel37.Location = New System.Drawing.Point(89, 23)
        Me.PenPanel37.Name = "Pen37"
        Me.PenPanel37.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel37.TabIndex = 190
        Me.PenPanel38.BackColor = System.Drawing.Color.LightGreen
        Me.PenPanel38.ForeColor = System.Drawing.Color.LightGreen
        Me.PenPanel38.Location = New System.Drawing.Point(89, 15)
        Me.PenPanel38.Name = "Pen38"
        Me.PenPanel38.Size = New System.Drawing.Size(29, 7)
        Me.PenPanel38.TabIndex = 189
        Me.lblPercentR3.BackColor = System.Drawing.Color.White
        Me.lblPercentR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR3.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR3.Location = New System.Drawing.Point(109, 85)
        Me.lblPercentR3.Name = "lblPercentR3"
        Me.lblPercentR3.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR3.TabIndex = 175
        Me.lblPercentR3.Text = "%"
        Me.lblPercentR3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPercentL3.BackColor = System.Drawing.Color.White
        Me.lblPercentL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL3.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL3.Location = New System.Drawing.Point(82, 85)
        Me.lblPercentL3.Name = "lblPercentL3"
        Me.lblPercentL3.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL3.TabIndex = 174
        Me.lblPercentL3.Text = "100"
        Me.lblPercentL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValL3.BackColor = System.Drawing.Color.White
        Me.lblValL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL3.ForeColor = System.Drawing.Color.Green
        Me.lblValL3.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL3.Name = "lblValL3"
        Me.lblValL3.Size = New System.Drawing.Size(62, 15)
        Me.lblValL3.TabIndex = 144
        Me.lblValL3.Text = "Value :"
        Me.lblValL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR3.BackColor = System.Drawing.Color.White
        Me.lblValR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR3.ForeColor = System.Drawing.Color.Green
        Me.lblValR3.Location = New System.Drawing.Point(54, 32)
        Me.lblValR3.Name = "lblValR3"
        Me.lblValR3.Size = New System.Drawing.Size(35, 15)
        Me.lblValR3.TabIndex = 143
        Me.lblValR3.Text = "0"
        Me.lblValR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL3.BackColor = System.Drawing.Color.White
        Me.lblMaxL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL3.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL3.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL3.Name = "lblMaxL3"
        Me.lblMaxL3.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL3.TabIndex = 142
        Me.lblMaxL3.Text = "Max :"
        Me.lblMaxL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR3.BackColor = System.Drawing.Color.White
        Me.lblMaxR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR3.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR3.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR3.Name = "lblMaxR3"
        Me.lblMaxR3.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR3.TabIndex = 141
        Me.lblMaxR3.Text = "100"
        Me.lblMaxR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL3.BackColor = System.Drawing.Color.White
        Me.lblDataL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL3.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL3.Name = "lblDataL3"
        Me.lblDataL3.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL3.TabIndex = 140
        Me.lblDataL3.Text = "Data :"
        Me.lblDataL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.grpPen1.Controls.Add(Me.AxChartPen1)
        Me.grpPen1.Controls.Add(Me.Panel1)
        Me.grpPen1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen1.Location = New System.Drawing.Point(6, 4)
        Me.grpPen1.Name = "grpPen1"
        Me.grpPen1.Size = New System.Drawing.Size(439, 125)
        Me.grpPen1.TabIndex = 107
        Me.grpPen1.TabStop = False
        Me.grpPen1.Text = " Pen1 "
        Me.AxChartPen1.DataSource = Nothing
        Me.AxChartPen1.Enabled = True
        Me.AxChartPen1.Location = New System.Drawing.Point(143, 16)
        Me.AxChartPen1.Name = "AxChartPen1"
        Me.AxChartPen1.OcxState = CType(resources.GetObject("AxChartPen1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen1.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen1.TabIndex = 110
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdAlarm1)
        Me.Panel1.Controls.Add(Me.lblLowL1)
        Me.Panel1.Controls.Add(Me.lblLowR1)
        Me.Panel1.Controls.Add(Me.lblHighL1)
        Me.Panel1.Controls.Add(Me.lblHighR1)
        Me.Panel1.Controls.Add(Me.cmdSwitch1)
        Me.Panel1.Controls.Add(Me.cmdPen1)
        Me.Panel1.Controls.Add(Me.PenVPanel1)
        Me.Panel1.Controls.Add(Me.Pen19)
        Me.Panel1.Controls.Add(Me.lblPercentR1)
        Me.Panel1.Controls.Add(Me.lblPercentL1)
        Me.Panel1.Controls.Add(Me.Pen10)
        Me.Panel1.Controls.Add(Me.Pen11)
        Me.Panel1.Controls.Add(Me.Pen12)
        Me.Panel1.Controls.Add(Me.Pen13)
        Me.Panel1.Controls.Add(Me.Pen14)
        Me.Panel1.Controls.Add(Me.Pen15)
        Me.Panel1.Controls.Add(Me.Pen16)
        Me.Panel1.Controls.Add(Me.Pen17)
        Me.Panel1.Controls.Add(Me.Pen18)
        Me.Panel1.Controls.Add(Me.lblValL1)
        Me.Panel1.Controls.Add(Me.lblValR1)
        Me.Panel1.Controls.Add(Me.lblMaxL1)
        Me.Panel1.Controls.Add(Me.lblMaxR1)
        Me.Panel1.Controls.Add(Me.lblDataL1)
        Me.Panel1.Controls.Add(Me.lblDataR1)
        Me.Panel1.ForeColor = System.Drawing.Color.Red
        Me.Panel1.Location = New System.Drawing.Point(6, 15)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(133, 105)
        Me.Panel1.TabIndex = 109
        Me.lblLowL1.BackColor = System.Drawing.Color.White
        Me.lblLowL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL1.ForeColor = System.Drawing.Color.Green
        Me.lblLowL1.Location = New System.Drawing.Point(-4, 62)
        Me.lblLowL1.Name = "lblLowL1"
        Me.lblLowL1.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL1.TabIndex = 212
        Me.lblLowL1.Text = "Lo Alarm :"
        Me.lblLowL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblLowR1.BackColor = System.Drawing.Color.White
        Me.lblLowR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR1.ForeColor = System.Drawing.Color.Green
        Me.lblLowR1.Location = New System.Drawing.Point(54, 62)
        Me.lblLowR1.Name = "lblLowR1"
        Me.lblLowR1.Size = New System.Drawing.Size(35, 15)
        Me.lblLowR1.TabIndex = 211
        Me.lblLowR1.Text = "0"
        Me.lblLowR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighL1.BackColor = System.Drawing.Color.White
        Me.lblHighL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL1.ForeColor = System.Drawing.Color.Green
        Me.lblHighL1.Location = New System.Drawing.Point(-4, 47)
        Me.lblHighL1.Name = "lblHighL1"
        Me.lblHighL1.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL1.TabIndex = 210
        Me.lblHighL1.Text = "Hi Alarm :"
        Me.lblHighL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblHighR1.BackColor = System.Drawing.Color.White
        Me.lblHighR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR1.ForeColor = System.Drawing.Color.Green
        Me.lblHighR1.Location = New System.Drawing.Point(54, 47)
        Me.lblHighR1.Name = "lblHighR1"
        Me.lblHighR1.Size = New System.Drawing.Size(35, 15)
        Me.lblHighR1.TabIndex = 209
        Me.lblHighR1.Text = "100"
        Me.lblHighR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PenVPanel1.BackColor = System.Drawing.Color.White
        Me.PenVPanel1.ForeColor = System.Drawing.Color.White
        Me.PenVPanel1.Location = New System.Drawing.Point(108, 2)
        Me.PenVPanel1.Name = "PenV1"
        Me.PenVPanel1.Size = New System.Drawing.Size(1, 73)
        Me.PenVPanel1.TabIndex = 200
        Me.Pen19.BackColor = System.Drawing.Color.LightGreen
        Me.Pen19.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen19.Location = New System.Drawing.Point(94, 5)
        Me.Pen19.Name = "Pen19"
        Me.Pen19.Size = New System.Drawing.Size(29, 6)
        Me.Pen19.TabIndex = 178
        Me.lblPercentR1.BackColor = System.Drawing.Color.White
        Me.lblPercentR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR1.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR1.Location = New System.Drawing.Point(109, 80)
        Me.lblPercentR1.Name = "lblPercentR1"
        Me.lblPercentR1.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR1.TabIndex = 175
        Me.lblPercentR1.Text = "%"
        Me.lblPercentR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPercentL1.BackColor = System.Drawing.Color.White
        Me.lblPercentL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL1.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL1.Location = New System.Drawing.Point(82, 80)
        Me.lblPercentL1.Name = "lblPercentL1"
        Me.lblPercentL1.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL1.TabIndex = 174
        Me.lblPercentL1.Text = "100"
        Me.lblPercentL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Pen10.BackColor = System.Drawing.Color.LightGreen
        Me.Pen10.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen10.Location = New System.Drawing.Point(94, 68)
        Me.Pen10.Name = "Pen10"
        Me.Pen10.Size = New System.Drawing.Size(29, 6)
        Me.Pen10.TabIndex = 173
        Me.Pen11.BackColor = System.Drawing.Color.LightGreen
        Me.Pen11.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen11.Location = New System.Drawing.Point(94, 61)
        Me.Pen11.Name = "Pen11"
        Me.Pen11.Size = New System.Drawing.Size(29, 6)
        Me.Pen11.TabIndex = 172
        Me.Pen12.BackColor = System.Drawing.Color.LightGreen
        Me.Pen12.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen12.Location = New System.Drawing.Point(94, 54)
        Me.Pen12.Name = "Pen12"
        Me.Pen12.Size = New System.Drawing.Size(29, 6)
        Me.Pen12.TabIndex = 171
        Me.Pen13.BackColor = System.Drawing.Color.LightGreen
        Me.Pen13.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen13.Location = New System.Drawing.Point(94, 47)
        Me.Pen13.Name = "Pen13"
        Me.Pen13.Size = New System.Drawing.Size(29, 6)
        Me.Pen13.TabIndex = 170
        Me.Pen14.BackColor = System.Drawing.Color.LightGreen
        Me.Pen14.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen14.Location = New System.Drawing.Point(94, 40)
        Me.Pen14.Name = "Pen14"
        Me.Pen14.Size = New System.Drawing.Size(29, 6)
        Me.Pen14.TabIndex = 169
        Me.Pen15.BackColor = System.Drawing.Color.LightGreen
        Me.Pen15.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen15.Location = New System.Drawing.Point(94, 33)
        Me.Pen15.Name = "Pen15"
        Me.Pen15.Size = New System.Drawing.Size(29, 6)
        Me.Pen15.TabIndex = 168
        Me.Pen16.BackColor = System.Drawing.Color.LightGreen
        Me.Pen16.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen16.Location = New System.Drawing.Point(94, 26)
        Me.Pen16.Name = "Pen16"
        Me.Pen16.Size = New System.Drawing.Size(29, 6)
        Me.Pen16.TabIndex = 167
        Me.Pen17.BackColor = System.Drawing.Color.LightGreen
        Me.Pen17.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen17.Location = New System.Drawing.Point(94, 19)
        Me.Pen17.Name = "Pen17"
        Me.Pen17.Size = New System.Drawing.Size(29, 6)
        Me.Pen17.TabIndex = 166
        Me.Pen18.BackColor = System.Drawing.Color.LightGreen
        Me.Pen18.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen18.Location = New System.Drawing.Point(94, 12)
        Me.Pen18.Name = "Pen18"
        Me.Pen18.Size = New System.Drawing.Size(29, 6)
        Me.Pen18.TabIndex = 165
        Me.lblValL1.BackColor = System.Drawing.Color.White
        Me.lblValL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL1.ForeColor = System.Drawing.Color.Green
        Me.lblValL1.Location = New System.Drawing.Point(-4, 32)
        Me.lblValL1.Name = "lblValL1"
        Me.lblValL1.Size = New System.Drawing.Size(62, 15)
        Me.lblValL1.TabIndex = 144
        Me.lblValL1.Text = "Value :"
        Me.lblValL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblValR1.BackColor = System.Drawing.Color.White
        Me.lblValR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR1.ForeColor = System.Drawing.Color.Green
        Me.lblValR1.Location = New System.Drawing.Point(54, 32)
        Me.lblValR1.Name = "lblValR1"
        Me.lblValR1.Size = New System.Drawing.Size(35, 15)
        Me.lblValR1.TabIndex = 143
        Me.lblValR1.Text = "0"
        Me.lblValR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxL1.BackColor = System.Drawing.Color.White
        Me.lblMaxL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL1.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL1.Location = New System.Drawing.Point(-4, 17)
        Me.lblMaxL1.Name = "lblMaxL1"
        Me.lblMaxL1.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL1.TabIndex = 142
        Me.lblMaxL1.Text = "Max :"
        Me.lblMaxL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMaxR1.BackColor = System.Drawing.Color.White
        Me.lblMaxR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR1.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR1.Location = New System.Drawing.Point(54, 17)
        Me.lblMaxR1.Name = "lblMaxR1"
        Me.lblMaxR1.Size = New System.Drawing.Size(35, 15)
        Me.lblMaxR1.TabIndex = 141
        Me.lblMaxR1.Text = "100"
        Me.lblMaxR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDataL1.BackColor = System.Drawing.Color.White
        Me.lblDataL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL1.Location = New System.Drawing.Point(-4, 2)
        Me.lblDataL1.Name = "lblDataL1"
        Me.lblDataL1.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL1.TabIndex = 140
        Me.lblDataL1.Text = "Data :"
        Me.lblDataL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Image16.ImageStream = CType(resources.GetObject("Image16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image16.TransparentColor = System.Drawing.Color.Transparent
        Me.Image16.Images.SetKeyName(0, "Bulb_LG.ico")
        Me.Image16.Images.SetKeyName(1, "Bulb_DG.ico")
        Me.Image16.Images.SetKeyName(2, "Bulb_LR.ico")
        Me.Image16.Images.SetKeyName(3, "Bulb_DR.ico")
        Me.Image16.Images.SetKeyName(4, "Bulb_On.ico")
        Me.Image16.Images.SetKeyName(5, "Bulb_Off.ico")
        Me.Image16.Images.SetKeyName(6, "Alarm_On.ico")
        Me.Image16.Images.SetKeyName(7, "Alarm_Off.ico")
        Me.Image16.Images.SetKeyName(8, "Alarm_On2.ico")
        Me.Image16.Images.SetKeyName(9, "Alarm_Off2.ico")
        Me.TimerDisplay.Enabled = True
        Me.TimerDisplay.Interval = 500
        Me.TimerRealTime.Interval = 1000
        Me.TimerAlarm.Interval = 1000
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.DataGridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn21.HeaderText = "Data"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 45
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn22.HeaderText = "Value"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 160
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1137, 698)
        Me.Controls.Add(Me.SSTabMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmAnalogInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "                              "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SSTabMain.ResumeLayout(False)
        Me.TabController.ResumeLayout(False)
        Me.SSTabController.ResumeLayout(False)
        Me.TabSystemInfo.ResumeLayout(False)
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpBasicInfo.PerformLayout()
        Me.grpHistTemp.ResumeLayout(False)
        Me.grpHistTemp.PerformLayout()
        Me.TabDigital.ResumeLayout(False)
        Me.TabAnalog.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalogAM.ResumeLayout(False)
        Me.TabAnalogAM.PerformLayout()
        CType(Me.GridAMData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalogKAM.ResumeLayout(False)
        Me.TabAnalogKAM.PerformLayout()
        CType(Me.GridKAMData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOtherValue.ResumeLayout(False)
        Me.TabOtherValue.PerformLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatabase.ResumeLayout(False)
        Me.TabDatabase.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.grpInterval.ResumeLayout(False)
        Me.grpInterval.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.GridDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabHistTrend.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxChartSpace1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabRTTrend.ResumeLayout(False)
        Me.TabRTTrend.PerformLayout()
        Me.grpPen10.ResumeLayout(False)
        CType(Me.AxChartPen10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.grpPen9.ResumeLayout(False)
        CType(Me.AxChartPen9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.grpPen8.ResumeLayout(False)
        CType(Me.AxChartPen8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.grpPen6.ResumeLayout(False)
        CType(Me.AxChartPen6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.grpPen4.ResumeLayout(False)
        CType(Me.AxChartPen4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.grpPen2.ResumeLayout(False)
        CType(Me.AxChartPen2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.grpPen7.ResumeLayout(False)
        CType(Me.AxChartPen7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.grpPen5.ResumeLayout(False)
        CType(Me.AxChartPen5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.grpPen3.ResumeLayout(False)
        CType(Me.AxChartPen3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.grpPen1.ResumeLayout(False)
        CType(Me.AxChartPen1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
