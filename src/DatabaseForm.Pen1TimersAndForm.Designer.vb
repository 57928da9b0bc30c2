Option Explicit On

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        '
        'lblPercentL3
        '
        Me.lblPercentL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL3.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL3.Location = New System.Drawing.Point(100, 92)
        Me.lblPercentL3.Name = "lblPercentL3"
        Me.lblPercentL3.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL3.TabIndex = 174
        Me.lblPercentL3.Text = "100"
        Me.lblPercentL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValL3
        '
        Me.lblValL3.BackColor = System.Drawing.Color.White
        Me.lblValL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL3.ForeColor = System.Drawing.Color.Green
        Me.lblValL3.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL3.Name = "lblValL3"
        Me.lblValL3.Size = New System.Drawing.Size(62, 15)
        Me.lblValL3.TabIndex = 144
        Me.lblValL3.Text = "Value :"
        Me.lblValL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR3
        '
        Me.lblValR3.BackColor = System.Drawing.Color.White
        Me.lblValR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR3.ForeColor = System.Drawing.Color.Green
        Me.lblValR3.Location = New System.Drawing.Point(61, 38)
        Me.lblValR3.Name = "lblValR3"
        Me.lblValR3.Size = New System.Drawing.Size(45, 15)
        Me.lblValR3.TabIndex = 143
        Me.lblValR3.Text = "100"
        Me.lblValR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL3
        '
        Me.lblMaxL3.BackColor = System.Drawing.Color.White
        Me.lblMaxL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL3.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL3.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL3.Name = "lblMaxL3"
        Me.lblMaxL3.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL3.TabIndex = 142
        Me.lblMaxL3.Text = "Max :"
        Me.lblMaxL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR3
        '
        Me.lblMaxR3.BackColor = System.Drawing.Color.White
        Me.lblMaxR3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR3.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR3.Location = New System.Drawing.Point(61, 23)
        Me.lblMaxR3.Name = "lblMaxR3"
        Me.lblMaxR3.Size = New System.Drawing.Size(45, 15)
        Me.lblMaxR3.TabIndex = 141
        Me.lblMaxR3.Text = "100"
        Me.lblMaxR3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL3
        '
        Me.lblDataL3.BackColor = System.Drawing.Color.White
        Me.lblDataL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL3.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL3.Location = New System.Drawing.Point(-2, 8)
        Me.lblDataL3.Name = "lblDataL3"
        Me.lblDataL3.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL3.TabIndex = 140
        Me.lblDataL3.Text = "Data :"
        Me.lblDataL3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPen1
        '
        Me.grpPen1.Controls.Add(Me.AxChartPen1)
        Me.grpPen1.Controls.Add(Me.Panel1)
        Me.grpPen1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPen1.Location = New System.Drawing.Point(4, 12)
        Me.grpPen1.Name = "grpPen1"
        Me.grpPen1.Size = New System.Drawing.Size(440, 141)
        Me.grpPen1.TabIndex = 107
        Me.grpPen1.TabStop = False
        Me.grpPen1.Text = " Pen1 "
        '
        'AxChartPen1
        '
        Me.AxChartPen1.DataSource = Nothing
        Me.AxChartPen1.Enabled = True
        Me.AxChartPen1.Location = New System.Drawing.Point(151, 15)
        Me.AxChartPen1.Name = "AxChartPen1"
        Me.AxChartPen1.OcxState = CType(resources.GetObject("AxChartPen1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChartPen1.Size = New System.Drawing.Size(576, 384)
        Me.AxChartPen1.TabIndex = 110
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdTagInfo1)
        Me.Panel1.Controls.Add(Me.cmdAlarm1)
        Me.Panel1.Controls.Add(Me.lblLowL1)
        Me.Panel1.Controls.Add(Me.lblLowR1)
        Me.Panel1.Controls.Add(Me.lblHighL1)
        Me.Panel1.Controls.Add(Me.lblHighR1)
        Me.Panel1.Controls.Add(Me.cmdSwitch1)
        Me.Panel1.Controls.Add(Me.PenV1)
        Me.Panel1.Controls.Add(Me.Pen19)
        Me.Panel1.Controls.Add(Me.cmdPen1)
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
        Me.Panel1.Location = New System.Drawing.Point(5, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(141, 115)
        Me.Panel1.TabIndex = 109
        '
        'lblLowL1
        '
        Me.lblLowL1.BackColor = System.Drawing.Color.White
        Me.lblLowL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowL1.ForeColor = System.Drawing.Color.Green
        Me.lblLowL1.Location = New System.Drawing.Point(-2, 68)
        Me.lblLowL1.Name = "lblLowL1"
        Me.lblLowL1.Size = New System.Drawing.Size(62, 15)
        Me.lblLowL1.TabIndex = 205
        Me.lblLowL1.Text = "Lo Alarm :"
        Me.lblLowL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLowR1
        '
        Me.lblLowR1.BackColor = System.Drawing.Color.White
        Me.lblLowR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLowR1.ForeColor = System.Drawing.Color.Green
        Me.lblLowR1.Location = New System.Drawing.Point(57, 68)
        Me.lblLowR1.Name = "lblLowR1"
        Me.lblLowR1.Size = New System.Drawing.Size(42, 15)
        Me.lblLowR1.TabIndex = 204
        Me.lblLowR1.Text = "100"
        Me.lblLowR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighL1
        '
        Me.lblHighL1.BackColor = System.Drawing.Color.White
        Me.lblHighL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighL1.ForeColor = System.Drawing.Color.Green
        Me.lblHighL1.Location = New System.Drawing.Point(-2, 53)
        Me.lblHighL1.Name = "lblHighL1"
        Me.lblHighL1.Size = New System.Drawing.Size(62, 15)
        Me.lblHighL1.TabIndex = 203
        Me.lblHighL1.Text = "Hi Alarm :"
        Me.lblHighL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHighR1
        '
        Me.lblHighR1.BackColor = System.Drawing.Color.White
        Me.lblHighR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHighR1.ForeColor = System.Drawing.Color.Green
        Me.lblHighR1.Location = New System.Drawing.Point(57, 53)
        Me.lblHighR1.Name = "lblHighR1"
        Me.lblHighR1.Size = New System.Drawing.Size(42, 15)
        Me.lblHighR1.TabIndex = 202
        Me.lblHighR1.Text = "100"
        Me.lblHighR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PenV1
        '
        Me.PenV1.BackColor = System.Drawing.Color.White
        Me.PenV1.ForeColor = System.Drawing.Color.White
        Me.PenV1.Location = New System.Drawing.Point(117, 2)
        Me.PenV1.Name = "PenV1"
        Me.PenV1.Size = New System.Drawing.Size(1, 87)
        Me.PenV1.TabIndex = 200
        '
        'Pen19
        '
        Me.Pen19.BackColor = System.Drawing.Color.LightGreen
        Me.Pen19.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen19.Location = New System.Drawing.Point(103, 8)
        Me.Pen19.Name = "Pen19"
        Me.Pen19.Size = New System.Drawing.Size(29, 7)
        Me.Pen19.TabIndex = 178
        '
        'lblPercentR1
        '
        Me.lblPercentR1.BackColor = System.Drawing.Color.White
        Me.lblPercentR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentR1.ForeColor = System.Drawing.Color.Green
        Me.lblPercentR1.Location = New System.Drawing.Point(120, 92)
        Me.lblPercentR1.Name = "lblPercentR1"
        Me.lblPercentR1.Size = New System.Drawing.Size(15, 15)
        Me.lblPercentR1.TabIndex = 175
        Me.lblPercentR1.Text = "%"
        Me.lblPercentR1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPercentL1
        '
        Me.lblPercentL1.BackColor = System.Drawing.Color.White
        Me.lblPercentL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentL1.ForeColor = System.Drawing.Color.Green
        Me.lblPercentL1.Location = New System.Drawing.Point(95, 92)
        Me.lblPercentL1.Name = "lblPercentL1"
        Me.lblPercentL1.Size = New System.Drawing.Size(28, 15)
        Me.lblPercentL1.TabIndex = 174
        Me.lblPercentL1.Text = "100"
        Me.lblPercentL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pen10
        '
        Me.Pen10.BackColor = System.Drawing.Color.LightGreen
        Me.Pen10.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen10.Location = New System.Drawing.Point(103, 80)
        Me.Pen10.Name = "Pen10"
        Me.Pen10.Size = New System.Drawing.Size(29, 7)
        Me.Pen10.TabIndex = 173
        '
        'Pen11
        '
        Me.Pen11.BackColor = System.Drawing.Color.LightGreen
        Me.Pen11.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen11.Location = New System.Drawing.Point(103, 72)
        Me.Pen11.Name = "Pen11"
        Me.Pen11.Size = New System.Drawing.Size(29, 7)
        Me.Pen11.TabIndex = 172
        '
        'Pen12
        '
        Me.Pen12.BackColor = System.Drawing.Color.LightGreen
        Me.Pen12.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen12.Location = New System.Drawing.Point(103, 64)
        Me.Pen12.Name = "Pen12"
        Me.Pen12.Size = New System.Drawing.Size(29, 7)
        Me.Pen12.TabIndex = 171
        '
        'Pen13
        '
        Me.Pen13.BackColor = System.Drawing.Color.LightGreen
        Me.Pen13.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen13.Location = New System.Drawing.Point(103, 56)
        Me.Pen13.Name = "Pen13"
        Me.Pen13.Size = New System.Drawing.Size(29, 7)
        Me.Pen13.TabIndex = 170
        '
        'Pen14
        '
        Me.Pen14.BackColor = System.Drawing.Color.LightGreen
        Me.Pen14.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen14.Location = New System.Drawing.Point(103, 48)
        Me.Pen14.Name = "Pen14"
        Me.Pen14.Size = New System.Drawing.Size(29, 7)
        Me.Pen14.TabIndex = 169
        '
        'Pen15
        '
        Me.Pen15.BackColor = System.Drawing.Color.LightGreen
        Me.Pen15.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen15.Location = New System.Drawing.Point(103, 40)
        Me.Pen15.Name = "Pen15"
        Me.Pen15.Size = New System.Drawing.Size(29, 7)
        Me.Pen15.TabIndex = 168
        '
        'Pen16
        '
        Me.Pen16.BackColor = System.Drawing.Color.LightGreen
        Me.Pen16.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen16.Location = New System.Drawing.Point(103, 32)
        Me.Pen16.Name = "Pen16"
        Me.Pen16.Size = New System.Drawing.Size(29, 7)
        Me.Pen16.TabIndex = 167
        '
        'Pen17
        '
        Me.Pen17.BackColor = System.Drawing.Color.LightGreen
        Me.Pen17.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen17.Location = New System.Drawing.Point(103, 24)
        Me.Pen17.Name = "Pen17"
        Me.Pen17.Size = New System.Drawing.Size(29, 7)
        Me.Pen17.TabIndex = 166
        '
        'Pen18
        '
        Me.Pen18.BackColor = System.Drawing.Color.LightGreen
        Me.Pen18.ForeColor = System.Drawing.Color.LightGreen
        Me.Pen18.Location = New System.Drawing.Point(103, 16)
        Me.Pen18.Name = "Pen18"
        Me.Pen18.Size = New System.Drawing.Size(29, 7)
        Me.Pen18.TabIndex = 165
        '
        'lblValL1
        '
        Me.lblValL1.BackColor = System.Drawing.Color.White
        Me.lblValL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValL1.ForeColor = System.Drawing.Color.Green
        Me.lblValL1.Location = New System.Drawing.Point(-2, 38)
        Me.lblValL1.Name = "lblValL1"
        Me.lblValL1.Size = New System.Drawing.Size(62, 15)
        Me.lblValL1.TabIndex = 144
        Me.lblValL1.Text = "Value :"
        Me.lblValL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValR1
        '
        Me.lblValR1.BackColor = System.Drawing.Color.White
        Me.lblValR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblValR1.ForeColor = System.Drawing.Color.Green
        Me.lblValR1.Location = New System.Drawing.Point(57, 38)
        Me.lblValR1.Name = "lblValR1"
        Me.lblValR1.Size = New System.Drawing.Size(42, 15)
        Me.lblValR1.TabIndex = 143
        Me.lblValR1.Text = "100"
        Me.lblValR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxL1
        '
        Me.lblMaxL1.BackColor = System.Drawing.Color.White
        Me.lblMaxL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxL1.ForeColor = System.Drawing.Color.Green
        Me.lblMaxL1.Location = New System.Drawing.Point(-2, 23)
        Me.lblMaxL1.Name = "lblMaxL1"
        Me.lblMaxL1.Size = New System.Drawing.Size(62, 15)
        Me.lblMaxL1.TabIndex = 142
        Me.lblMaxL1.Text = "Max :"
        Me.lblMaxL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMaxR1
        '
        Me.lblMaxR1.BackColor = System.Drawing.Color.White
        Me.lblMaxR1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxR1.ForeColor = System.Drawing.Color.Green
        Me.lblMaxR1.Location = New System.Drawing.Point(57, 23)
        Me.lblMaxR1.Name = "lblMaxR1"
        Me.lblMaxR1.Size = New System.Drawing.Size(42, 15)
        Me.lblMaxR1.TabIndex = 141
        Me.lblMaxR1.Text = "100"
        Me.lblMaxR1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataL1
        '
        Me.lblDataL1.BackColor = System.Drawing.Color.White
        Me.lblDataL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataL1.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDataL1.Location = New System.Drawing.Point(-2, 9)
        Me.lblDataL1.Name = "lblDataL1"
        Me.lblDataL1.Size = New System.Drawing.Size(62, 15)
        Me.lblDataL1.TabIndex = 140
        Me.lblDataL1.Text = "Data :"
        Me.lblDataL1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Image16
        '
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
        '
        'TimerMonitor
        '
        Me.TimerMonitor.Interval = 1000
        '
        'TimerDisplay
        '
        Me.TimerDisplay.Interval = 500
        '
        'TimerRealTime
        '
        Me.TimerRealTime.Interval = 1000
        '
        'TimerAlarm
        '
        Me.TimerAlarm.Interval = 1000
        '
        'DatabaseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1179, 682)
        Me.Controls.Add(Me.SSTabMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmDB1188"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SSTabMain.ResumeLayout(False)
        Me.TabController.ResumeLayout(False)
        Me.SSTabController.ResumeLayout(False)
        Me.TabSystemInfo.ResumeLayout(False)
        Me.TabSystemInfo.PerformLayout()
        Me.grpLastShutdown.ResumeLayout(False)
        Me.grpTempProtectPoint.ResumeLayout(False)
        CType(Me.GridCommRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBasicInfo.ResumeLayout(False)
        Me.grpMisc.ResumeLayout(False)
        Me.grpHistTemp.ResumeLayout(False)
        Me.grpSysStatus.ResumeLayout(False)
        Me.grpSysStatus.PerformLayout()
        Me.grpRedund.ResumeLayout(False)
        Me.TabTagName.ResumeLayout(False)
        Me.SSTabTagName.ResumeLayout(False)
        Me.TabCategory.ResumeLayout(False)
        Me.grpSubClass.ResumeLayout(False)
        Me.grpSubClass.PerformLayout()
        CType(Me.GridCategorySub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMainClass.ResumeLayout(False)
        Me.grpMainClass.PerformLayout()
        CType(Me.GridCategoryMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTag.ResumeLayout(False)
        Me.TabTag.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDigital.ResumeLayout(False)
        Me.SSTabDigital.ResumeLayout(False)
        Me.TabIO.ResumeLayout(False)
        Me.TabIO.PerformLayout()
        CType(Me.GridDigitalDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFlag.ResumeLayout(False)
        Me.TabFlag.PerformLayout()
        CType(Me.GridDigitalFlagDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMisc.ResumeLayout(False)
        Me.TabMisc.PerformLayout()
        CType(Me.GridShiftRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalog.ResumeLayout(False)
        Me.SSTabAnalog.ResumeLayout(False)
        Me.TabAnalogIO.ResumeLayout(False)
        Me.TabAnalogIO.PerformLayout()
        CType(Me.GridAIQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAnalogDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAnalogFlag.ResumeLayout(False)
        Me.TabAnalogFlag.PerformLayout()
        CType(Me.GridAnalogFlagDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCateAllTags.ResumeLayout(False)
        CType(Me.GridTagAFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagAQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagAI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDQ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTagDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFunBlock.ResumeLayout(False)
        Me.TabFunBlock.PerformLayout()
        CType(Me.GridFunBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDatabase.ResumeLayout(False)
        Me.TabDatabase.PerformLayout()
        Me.grpInterval.ResumeLayout(False)
        Me.grpInterval.PerformLayout()
        Me.grpHexDec.ResumeLayout(False)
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
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabHistTrend.ResumeLayout(False)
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
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabRTTrend.ResumeLayout(False)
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

#End Region

End Class
