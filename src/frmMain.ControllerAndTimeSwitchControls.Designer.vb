Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdDBController.Image = CType(resources.GetObject("cmdDBController.Image"), System.Drawing.Image)
        Me.cmdDBController.Location = New System.Drawing.Point(145, 225)
        Me.cmdDBController.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDBController.Name = "cmdDBController"
        Me.cmdDBController.Size = New System.Drawing.Size(31, 31)
        Me.cmdDBController.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.cmdDBController, "More information")
        Me.cmdDBController.UseVisualStyleBackColor = True
        Me.grp1188RTC.Controls.Add(Me.Label10)
        Me.grp1188RTC.Controls.Add(Me.txtControllerRTCCalibration)
        Me.grp1188RTC.Controls.Add(Me.Label9)
        Me.grp1188RTC.Controls.Add(Me.cmdControllerSyncRTC)
        Me.grp1188RTC.Controls.Add(Me.cboControllerRTCMonth)
        Me.grp1188RTC.Controls.Add(Me.cboControllerRTCDay)
        Me.grp1188RTC.Controls.Add(Me.Label118)
        Me.grp1188RTC.Controls.Add(Me.Label117)
        Me.grp1188RTC.Controls.Add(Me.Label116)
        Me.grp1188RTC.Controls.Add(Me.txtControllerRTCWeekday)
        Me.grp1188RTC.Controls.Add(Me.cmdControllerUpdateRTC)
        Me.grp1188RTC.Controls.Add(Me.cmdControllerRestoreRTC)
        Me.grp1188RTC.Controls.Add(Me.cboControllerRTCYear)
        Me.grp1188RTC.Controls.Add(Me.Label112)
        Me.grp1188RTC.Controls.Add(Me.Label113)
        Me.grp1188RTC.Controls.Add(Me.Label114)
        Me.grp1188RTC.Controls.Add(Me.txtControllerRTCSec)
        Me.grp1188RTC.Controls.Add(Me.txtControllerRTCMin)
        Me.grp1188RTC.Controls.Add(Me.txtControllerRTCHour)
        Me.grp1188RTC.Controls.Add(Me.Label115)
        Me.grp1188RTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp1188RTC.Location = New System.Drawing.Point(18, 7)
        Me.grp1188RTC.Margin = New System.Windows.Forms.Padding(2)
        Me.grp1188RTC.Name = "grp1188RTC"
        Me.grp1188RTC.Padding = New System.Windows.Forms.Padding(2)
        Me.grp1188RTC.Size = New System.Drawing.Size(225, 211)
        Me.grp1188RTC.TabIndex = 57
        Me.grp1188RTC.TabStop = False
        Me.grp1188RTC.Text = " Real Time Clock "
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(149, 21)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 15)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "sec/week"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtControllerRTCCalibration
        '
        Me.txtControllerRTCCalibration.Enabled = False
        Me.txtControllerRTCCalibration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControllerRTCCalibration.Location = New System.Drawing.Point(99, 19)
        Me.txtControllerRTCCalibration.Margin = New System.Windows.Forms.Padding(2)
        Me.txtControllerRTCCalibration.MaxLength = 2
        Me.txtControllerRTCCalibration.Name = "txtControllerRTCCalibration"
        Me.txtControllerRTCCalibration.Size = New System.Drawing.Size(49, 21)
        Me.txtControllerRTCCalibration.TabIndex = 62
        Me.txtControllerRTCCalibration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 22)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 15)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Calibration :"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdControllerSyncRTC
        '
        Me.cmdControllerSyncRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdControllerSyncRTC.Location = New System.Drawing.Point(147, 178)
        Me.cmdControllerSyncRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdControllerSyncRTC.Name = "cmdControllerSyncRTC"
        Me.cmdControllerSyncRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdControllerSyncRTC.TabIndex = 60
        Me.cmdControllerSyncRTC.Text = "Sync"
        Me.ToolTip1.SetToolTip(Me.cmdControllerSyncRTC, "Synchronize RTC with PC's clock")
        Me.cmdControllerSyncRTC.UseVisualStyleBackColor = True
        '
        'cboControllerRTCMonth
        '
        Me.cboControllerRTCMonth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboControllerRTCMonth.FormattingEnabled = True
        Me.cboControllerRTCMonth.Location = New System.Drawing.Point(99, 96)
        Me.cboControllerRTCMonth.Margin = New System.Windows.Forms.Padding(2)
        Me.cboControllerRTCMonth.Name = "cboControllerRTCMonth"
        Me.cboControllerRTCMonth.Size = New System.Drawing.Size(78, 23)
        Me.cboControllerRTCMonth.TabIndex = 59
        '
        'cboControllerRTCDay
        '
        Me.cboControllerRTCDay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboControllerRTCDay.FormattingEnabled = True
        Me.cboControllerRTCDay.Location = New System.Drawing.Point(99, 123)
        Me.cboControllerRTCDay.Margin = New System.Windows.Forms.Padding(2)
        Me.cboControllerRTCDay.Name = "cboControllerRTCDay"
        Me.cboControllerRTCDay.Size = New System.Drawing.Size(78, 23)
        Me.cboControllerRTCDay.TabIndex = 57
        '
        'Label118
        '
        Me.Label118.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(23, 127)
        Me.Label118.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(73, 15)
        Me.Label118.TabIndex = 58
        Me.Label118.Text = "Day :"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label117
        '
        Me.Label117.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(23, 100)
        Me.Label117.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(73, 15)
        Me.Label117.TabIndex = 56
        Me.Label117.Text = "Month :"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label116.Location = New System.Drawing.Point(23, 73)
        Me.Label116.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(73, 15)
        Me.Label116.TabIndex = 54
        Me.Label116.Text = "Year :"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtControllerRTCWeekday
        '
        Me.txtControllerRTCWeekday.Enabled = False
        Me.txtControllerRTCWeekday.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControllerRTCWeekday.Location = New System.Drawing.Point(99, 44)
        Me.txtControllerRTCWeekday.Margin = New System.Windows.Forms.Padding(2)
        Me.txtControllerRTCWeekday.MaxLength = 2
        Me.txtControllerRTCWeekday.Name = "txtControllerRTCWeekday"
        Me.txtControllerRTCWeekday.Size = New System.Drawing.Size(78, 21)
        Me.txtControllerRTCWeekday.TabIndex = 53
        Me.txtControllerRTCWeekday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdControllerUpdateRTC
        '
        Me.cmdControllerUpdateRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdControllerUpdateRTC.Location = New System.Drawing.Point(82, 178)
        Me.cmdControllerUpdateRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdControllerUpdateRTC.Name = "cmdControllerUpdateRTC"
        Me.cmdControllerUpdateRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdControllerUpdateRTC.TabIndex = 7
        Me.cmdControllerUpdateRTC.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdControllerUpdateRTC, "Update controller's RTC")
        Me.cmdControllerUpdateRTC.UseVisualStyleBackColor = True
        '
        'cmdControllerRestoreRTC
        '
        Me.cmdControllerRestoreRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdControllerRestoreRTC.Location = New System.Drawing.Point(17, 178)
        Me.cmdControllerRestoreRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdControllerRestoreRTC.Name = "cmdControllerRestoreRTC"
        Me.cmdControllerRestoreRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdControllerRestoreRTC.TabIndex = 6
        Me.cmdControllerRestoreRTC.Text = "Restore"
        Me.ToolTip1.SetToolTip(Me.cmdControllerRestoreRTC, "Restore the settings of controller's RTC")
        Me.cmdControllerRestoreRTC.UseVisualStyleBackColor = True
        '
        'cboControllerRTCYear
        '
        Me.cboControllerRTCYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboControllerRTCYear.FormattingEnabled = True
        Me.cboControllerRTCYear.Location = New System.Drawing.Point(99, 69)
        Me.cboControllerRTCYear.Margin = New System.Windows.Forms.Padding(2)
        Me.cboControllerRTCYear.Name = "cboControllerRTCYear"
        Me.cboControllerRTCYear.Size = New System.Drawing.Size(78, 23)
        Me.cboControllerRTCYear.TabIndex = 2
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label112.Location = New System.Drawing.Point(141, 153)
        Me.Label112.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(10, 15)
        Me.Label112.TabIndex = 52
        Me.Label112.Text = ":"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label113.Location = New System.Drawing.Point(105, 153)
        Me.Label113.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(10, 15)
        Me.Label113.TabIndex = 51
        Me.Label113.Text = ":"
        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label114.Location = New System.Drawing.Point(27, 153)
        Me.Label114.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(50, 15)
        Me.Label114.TabIndex = 50
        Me.Label114.Text = "Time :"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtControllerRTCSec
        '
        Me.txtControllerRTCSec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControllerRTCSec.Location = New System.Drawing.Point(153, 150)
        Me.txtControllerRTCSec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtControllerRTCSec.MaxLength = 2
        Me.txtControllerRTCSec.Name = "txtControllerRTCSec"
        Me.txtControllerRTCSec.Size = New System.Drawing.Size(23, 21)
        Me.txtControllerRTCSec.TabIndex = 5
        Me.txtControllerRTCSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtControllerRTCMin
        '
        Me.txtControllerRTCMin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControllerRTCMin.Location = New System.Drawing.Point(117, 150)
        Me.txtControllerRTCMin.Margin = New System.Windows.Forms.Padding(2)
        Me.txtControllerRTCMin.MaxLength = 2
        Me.txtControllerRTCMin.Name = "txtControllerRTCMin"
        Me.txtControllerRTCMin.Size = New System.Drawing.Size(23, 21)
        Me.txtControllerRTCMin.TabIndex = 4
        Me.txtControllerRTCMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtControllerRTCHour
        '
        Me.txtControllerRTCHour.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtControllerRTCHour.Location = New System.Drawing.Point(80, 150)
        Me.txtControllerRTCHour.Margin = New System.Windows.Forms.Padding(2)
        Me.txtControllerRTCHour.MaxLength = 2
        Me.txtControllerRTCHour.Name = "txtControllerRTCHour"
        Me.txtControllerRTCHour.Size = New System.Drawing.Size(23, 21)
        Me.txtControllerRTCHour.TabIndex = 3
        Me.txtControllerRTCHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(23, 47)
        Me.Label115.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(73, 15)
        Me.Label115.TabIndex = 43
        Me.Label115.Text = "Weekday :"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabRFSettings
        '
        Me.TabRFSettings.BackColor = System.Drawing.SystemColors.Control
        Me.TabRFSettings.Controls.Add(Me.lblRFRange5)
        Me.TabRFSettings.Controls.Add(Me.lblRFSyncTime)
        Me.TabRFSettings.Controls.Add(Me.txtRFSyncTime)
        Me.TabRFSettings.Controls.Add(Me.lblRFRange4)
        Me.TabRFSettings.Controls.Add(Me.lblRFRange2)
        Me.TabRFSettings.Controls.Add(Me.lblRFRange1)
        Me.TabRFSettings.Controls.Add(Me.lblRFRange3)
        Me.TabRFSettings.Controls.Add(Me.lblK)
        Me.TabRFSettings.Controls.Add(Me.cboRFModel)
        Me.TabRFSettings.Controls.Add(Me.lblRFGroup)
        Me.TabRFSettings.Controls.Add(Me.txtRFGroup)
        Me.TabRFSettings.Controls.Add(Me.lblRFDataRate)
        Me.TabRFSettings.Controls.Add(Me.txtRFDataRate)
        Me.TabRFSettings.Controls.Add(Me.lblRFModel)
        Me.TabRFSettings.Controls.Add(Me.lblRFID)
        Me.TabRFSettings.Controls.Add(Me.txtRFID)
        Me.TabRFSettings.Controls.Add(Me.lblRFChannel)
        Me.TabRFSettings.Controls.Add(Me.txtRFChannel)
        Me.TabRFSettings.Controls.Add(Me.lblRFPower)
        Me.TabRFSettings.Controls.Add(Me.txtRFPower)
        Me.TabRFSettings.Controls.Add(Me.cmdUpdateRF)
        Me.TabRFSettings.Controls.Add(Me.cmdRestoreRF)
        Me.TabRFSettings.Location = New System.Drawing.Point(4, 23)
        Me.TabRFSettings.Name = "TabRFSettings"
        Me.TabRFSettings.Size = New System.Drawing.Size(261, 262)
        Me.TabRFSettings.TabIndex = 10
        Me.TabRFSettings.Text = "RF Settings"
        '
        'lblRFRange5
        '
        Me.lblRFRange5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange5.Location = New System.Drawing.Point(171, 120)
        Me.lblRFRange5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange5.Name = "lblRFRange5"
        Me.lblRFRange5.Size = New System.Drawing.Size(81, 14)
        Me.lblRFRange5.TabIndex = 121
        Me.lblRFRange5.Text = "0 ~ 3600 sec"
        Me.lblRFRange5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFSyncTime
        '
        Me.lblRFSyncTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSyncTime.Location = New System.Drawing.Point(20, 120)
        Me.lblRFSyncTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFSyncTime.Name = "lblRFSyncTime"
        Me.lblRFSyncTime.Size = New System.Drawing.Size(80, 15)
        Me.lblRFSyncTime.TabIndex = 120
        Me.lblRFSyncTime.Text = "Sync Time :"
        Me.lblRFSyncTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFSyncTime
        '
        Me.txtRFSyncTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFSyncTime.Location = New System.Drawing.Point(101, 117)
        Me.txtRFSyncTime.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFSyncTime.MaxLength = 4
        Me.txtRFSyncTime.Name = "txtRFSyncTime"
        Me.txtRFSyncTime.Size = New System.Drawing.Size(69, 21)
        Me.txtRFSyncTime.TabIndex = 119
        Me.ToolTip1.SetToolTip(Me.txtRFSyncTime, "0 ~ 3600")
        '
        'lblRFRange4
        '
        Me.lblRFRange4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange4.Location = New System.Drawing.Point(171, 95)
        Me.lblRFRange4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange4.Name = "lblRFRange4"
        Me.lblRFRange4.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange4.TabIndex = 118
        Me.lblRFRange4.Text = "0 ~ 200"
        Me.lblRFRange4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange2
        '
        Me.lblRFRange2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange2.Location = New System.Drawing.Point(171, 45)
        Me.lblRFRange2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange2.Name = "lblRFRange2"
        Me.lblRFRange2.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange2.TabIndex = 116
        Me.lblRFRange2.Text = "1 ~ 65535"
        Me.lblRFRange2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange1
        '
        Me.lblRFRange1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange1.Location = New System.Drawing.Point(171, 20)
        Me.lblRFRange1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange1.Name = "lblRFRange1"
        Me.lblRFRange1.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange1.TabIndex = 115
        Me.lblRFRange1.Text = "0 ~ 65535"
        Me.lblRFRange1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange3
        '
        Me.lblRFRange3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange3.Location = New System.Drawing.Point(171, 70)
        Me.lblRFRange3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange3.Name = "lblRFRange3"
        Me.lblRFRange3.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange3.TabIndex = 114
        Me.lblRFRange3.Text = "0 ~ 6"
        Me.lblRFRange3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblK
        '
        Me.lblK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK.Location = New System.Drawing.Point(171, 172)
        Me.lblK.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblK.Name = "lblK"
        Me.lblK.Size = New System.Drawing.Size(16, 15)
        Me.lblK.TabIndex = 113
        Me.lblK.Text = "K"
        Me.lblK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboRFModel
        '
        Me.cboRFModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRFModel.FormattingEnabled = True
        Me.cboRFModel.Items.AddRange(New Object() {"Master", "Slave"})
        Me.cboRFModel.Location = New System.Drawing.Point(101, 142)
        Me.cboRFModel.Margin = New System.Windows.Forms.Padding(2)
        Me.cboRFModel.Name = "cboRFModel"
        Me.cboRFModel.Size = New System.Drawing.Size(69, 23)
        Me.cboRFModel.TabIndex = 112
        Me.cboRFModel.Text = "Master"
        '
        'lblRFGroup
        '
        Me.lblRFGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFGroup.Location = New System.Drawing.Point(20, 20)
        Me.lblRFGroup.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFGroup.Name = "lblRFGroup"
        Me.lblRFGroup.Size = New System.Drawing.Size(80, 15)
        Me.lblRFGroup.TabIndex = 107
        Me.lblRFGroup.Text = "RF Group :"
        Me.lblRFGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFGroup
        '
        Me.txtRFGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFGroup.Location = New System.Drawing.Point(101, 17)
        Me.txtRFGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFGroup.MaxLength = 5
        Me.txtRFGroup.Name = "txtRFGroup"
        Me.txtRFGroup.Size = New System.Drawing.Size(69, 21)
        Me.txtRFGroup.TabIndex = 106
        Me.ToolTip1.SetToolTip(Me.txtRFGroup, "0 ~ 65535")
        '
        'lblRFDataRate
        '
        Me.lblRFDataRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFDataRate.Location = New System.Drawing.Point(20, 172)
        Me.lblRFDataRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFDataRate.Name = "lblRFDataRate"
        Me.lblRFDataRate.Size = New System.Drawing.Size(80, 15)
        Me.lblRFDataRate.TabIndex = 105
        Me.lblRFDataRate.Text = "Data Rate :"
        Me.lblRFDataRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFDataRate
        '
        Me.txtRFDataRate.Enabled = False
        Me.txtRFDataRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFDataRate.Location = New System.Drawing.Point(101, 169)
        Me.txtRFDataRate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFDataRate.Name = "txtRFDataRate"
        Me.txtRFDataRate.Size = New System.Drawing.Size(69, 21)
        Me.txtRFDataRate.TabIndex = 104
        Me.txtRFDataRate.Text = "250"
        '
        'lblRFModel
        '
        Me.lblRFModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFModel.Location = New System.Drawing.Point(20, 146)
        Me.lblRFModel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFModel.Name = "lblRFModel"
        Me.lblRFModel.Size = New System.Drawing.Size(80, 15)
        Me.lblRFModel.TabIndex = 103
        Me.lblRFModel.Text = "Model :"
        Me.lblRFModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRFID
        '
        Me.lblRFID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFID.Location = New System.Drawing.Point(20, 45)
        Me.lblRFID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFID.Name = "lblRFID"
        Me.lblRFID.Size = New System.Drawing.Size(80, 15)
        Me.lblRFID.TabIndex = 101
        Me.lblRFID.Text = "RF ID :"
        Me.lblRFID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFID
        '
        Me.txtRFID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFID.Location = New System.Drawing.Point(101, 42)
        Me.txtRFID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFID.MaxLength = 5
        Me.txtRFID.Name = "txtRFID"
        Me.txtRFID.Size = New System.Drawing.Size(69, 21)
        Me.txtRFID.TabIndex = 100
        Me.ToolTip1.SetToolTip(Me.txtRFID, "1 ~ 65535")
        '
        'lblRFChannel
        '
        Me.lblRFChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFChannel.Location = New System.Drawing.Point(20, 95)
        Me.lblRFChannel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFChannel.Name = "lblRFChannel"
        Me.lblRFChannel.Size = New System.Drawing.Size(80, 15)
        Me.lblRFChannel.TabIndex = 99
        Me.lblRFChannel.Text = "TX Channel :"
        Me.lblRFChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFChannel
        '
        Me.txtRFChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFChannel.Location = New System.Drawing.Point(101, 92)
        Me.txtRFChannel.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFChannel.MaxLength = 3
        Me.txtRFChannel.Name = "txtRFChannel"
        Me.txtRFChannel.Size = New System.Drawing.Size(69, 21)
        Me.txtRFChannel.TabIndex = 98
        Me.ToolTip1.SetToolTip(Me.txtRFChannel, "0 ~ 200")
        '
        'lblRFPower
        '
        Me.lblRFPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFPower.Location = New System.Drawing.Point(20, 70)
        Me.lblRFPower.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFPower.Name = "lblRFPower"
        Me.lblRFPower.Size = New System.Drawing.Size(80, 15)
        Me.lblRFPower.TabIndex = 97
        Me.lblRFPower.Text = "TX Power :"
        Me.lblRFPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFPower
        '
        Me.txtRFPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFPower.Location = New System.Drawing.Point(101, 67)
        Me.txtRFPower.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFPower.MaxLength = 1
        Me.txtRFPower.Name = "txtRFPower"
        Me.txtRFPower.Size = New System.Drawing.Size(69, 21)
        Me.txtRFPower.TabIndex = 96
        Me.ToolTip1.SetToolTip(Me.txtRFPower, "0 ~ 6")
        '
        'cmdUpdateRF
        '
        Me.cmdUpdateRF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateRF.Location = New System.Drawing.Point(152, 206)
        Me.cmdUpdateRF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateRF.Name = "cmdUpdateRF"
        Me.cmdUpdateRF.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateRF.TabIndex = 95
        Me.cmdUpdateRF.Text = "Update"
        Me.cmdUpdateRF.UseVisualStyleBackColor = True
        '
        'cmdRestoreRF
        '
        Me.cmdRestoreRF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreRF.Location = New System.Drawing.Point(52, 206)
        Me.cmdRestoreRF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreRF.Name = "cmdRestoreRF"
        Me.cmdRestoreRF.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreRF.TabIndex = 94
        Me.cmdRestoreRF.Text = "Restore"
        Me.cmdRestoreRF.UseVisualStyleBackColor = True
        '
        'GridControllerCOM
        '
        Me.GridControllerCOM.AllowUserToAddRows = False
        Me.GridControllerCOM.AllowUserToDeleteRows = False
        Me.GridControllerCOM.AllowUserToResizeColumns = False
        Me.GridControllerCOM.AllowUserToResizeRows = False
        Me.GridControllerCOM.BackgroundColor = System.Drawing.Color.White
        Me.GridControllerCOM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridControllerCOM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ComColumn, Me.C1, Me.C2, Me.C3, Me.C4, Me.C5, Me.C6, Me.C7, Me.C8, Me.C9, Me.C10, Me.C11})
        Me.GridControllerCOM.GridColor = System.Drawing.Color.White
        Me.GridControllerCOM.Location = New System.Drawing.Point(13, 196)
        Me.GridControllerCOM.Margin = New System.Windows.Forms.Padding(2)
        Me.GridControllerCOM.MultiSelect = False
        Me.GridControllerCOM.Name = "GridControllerCOM"
        Me.GridControllerCOM.ReadOnly = True
        Me.GridControllerCOM.RowHeadersVisible = False
        Me.GridControllerCOM.RowHeadersWidth = 10
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControllerCOM.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridControllerCOM.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridControllerCOM.RowTemplate.Height = 20
        Me.GridControllerCOM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridControllerCOM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridControllerCOM.Size = New System.Drawing.Size(695, 72)
        Me.GridControllerCOM.TabIndex = 59
        '
        'ComColumn
        '
        Me.ComColumn.HeaderText = "Port"
        Me.ComColumn.Name = "Com"
        Me.ComColumn.ReadOnly = True
        Me.ComColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ComColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ComColumn.Width = 49
        '
        'C1
        '
        Me.C1.HeaderText = "Model"
        Me.C1.Name = "C1"
        Me.C1.ReadOnly = True
        Me.C1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C1.Width = 54
        '
        'C2
        '
        Me.C2.HeaderText = "Protocol"
        Me.C2.Name = "C2"
        Me.C2.ReadOnly = True
        Me.C2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C2.Width = 59
        '
        'C3
        '
        Me.C3.HeaderText = "ID"
        Me.C3.Name = "C3"
        Me.C3.ReadOnly = True
        Me.C3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C3.Width = 36
        '
        'C4
        '
        Me.C4.HeaderText = "Baud Rate"
        Me.C4.Name = "C4"
        Me.C4.ReadOnly = True
        Me.C4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C4.Width = 72
        '
        'C5
        '
        Me.C5.HeaderText = "Parity"
        Me.C5.Name = "C5"
        Me.C5.ReadOnly = True
        Me.C5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C5.Width = 47
        '
        'C6
        '
        Me.C6.HeaderText = "Data Bit"
        Me.C6.Name = "C6"
        Me.C6.ReadOnly = True
        Me.C6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C6.Width = 57
        '
        'C7
        '
        Me.C7.HeaderText = "Stop Bit"
        Me.C7.Name = "C7"
        Me.C7.ReadOnly = True
        Me.C7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C7.Width = 57
        '
        'C8
        '
        Me.C8.HeaderText = "Timeout(ms)"
        Me.C8.Name = "C8"
        Me.C8.ReadOnly = True
        Me.C8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C8.Width = 81
        '
        'C9
        '
        Me.C9.HeaderText = "Delay(ms)"
        Me.C9.Name = "C9"
        Me.C9.ReadOnly = True
        Me.C9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C9.Width = 68
        '
        'C10
        '
        Me.C10.HeaderText = "Register Index"
        Me.C10.Name = "C10"
        Me.C10.ReadOnly = True
        Me.C10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C10.Width = 95
        '
        'C11
        '
        Me.C11.HeaderText = "Status"
        Me.C11.Name = "C11"
        Me.C11.ReadOnly = True
        Me.C11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.C11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.C11.Width = 50
        '
        'grpTimeSwitch
        '
        Me.grpTimeSwitch.Controls.Add(Me.txtWriteIn)
        Me.grpTimeSwitch.Controls.Add(Me.Label58)
        Me.grpTimeSwitch.Controls.Add(Me.txtStopTS)
        Me.grpTimeSwitch.Controls.Add(Me.Label43)
        Me.grpTimeSwitch.Controls.Add(Me.txtProtocolTS)
        Me.grpTimeSwitch.Controls.Add(Me.txtDataTS)
        Me.grpTimeSwitch.Controls.Add(Me.txtParityTS)
        Me.grpTimeSwitch.Controls.Add(Me.txtDecTS)
        Me.grpTimeSwitch.Controls.Add(Me.txtBaudRateTS)
        Me.grpTimeSwitch.Controls.Add(Me.Label44)
        Me.grpTimeSwitch.Controls.Add(Me.txtVerTS)
        Me.grpTimeSwitch.Controls.Add(Me.Label45)
        Me.grpTimeSwitch.Controls.Add(Me.Label46)
        Me.grpTimeSwitch.Controls.Add(Me.Label47)
        Me.grpTimeSwitch.Controls.Add(Me.Label48)
        Me.grpTimeSwitch.Controls.Add(Me.Label50)
        Me.grpTimeSwitch.Controls.Add(Me.txtHexTS)
        Me.grpTimeSwitch.Controls.Add(Me.Label51)
        Me.grpTimeSwitch.Controls.Add(Me.Label52)
        Me.grpTimeSwitch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimeSwitch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpTimeSwitch.Location = New System.Drawing.Point(12, 129)
        Me.grpTimeSwitch.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTimeSwitch.Name = "grpTimeSwitch"
        Me.grpTimeSwitch.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTimeSwitch.Size = New System.Drawing.Size(233, 50)
        Me.grpTimeSwitch.TabIndex = 28
        Me.grpTimeSwitch.TabStop = False
        Me.grpTimeSwitch.Text = " TS-4848 Modbus "
        '
        'txtWriteIn
        '
        Me.txtWriteIn.Enabled = False
        Me.txtWriteIn.Location = New System.Drawing.Point(96, 250)
        Me.txtWriteIn.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWriteIn.Name = "txtWriteIn"
        Me.txtWriteIn.Size = New System.Drawing.Size(54, 21)
        Me.txtWriteIn.TabIndex = 8
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(38, 253)
        Me.Label58.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(55, 15)
        Me.Label58.TabIndex = 39
        Me.Label58.Text = "Write-in :"
        '
        'txtStopTS
        '
        Me.txtStopTS.Enabled = False
        Me.txtStopTS.Location = New System.Drawing.Point(96, 152)
        Me.txtStopTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStopTS.Name = "txtStopTS"
        Me.txtStopTS.Size = New System.Drawing.Size(114, 21)
        Me.txtStopTS.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(38, 156)
        Me.Label43.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(55, 15)
        Me.Label43.TabIndex = 37
        Me.Label43.Text = "Stop Bit :"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProtocolTS
        '
        Me.txtProtocolTS.Enabled = False
        Me.txtProtocolTS.Location = New System.Drawing.Point(96, 185)
        Me.txtProtocolTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProtocolTS.Name = "txtProtocolTS"
        Me.txtProtocolTS.Size = New System.Drawing.Size(114, 21)
        Me.txtProtocolTS.TabIndex = 6
        '
        'txtDataTS
        '
        Me.txtDataTS.Enabled = False
        Me.txtDataTS.Location = New System.Drawing.Point(96, 121)
        Me.txtDataTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataTS.Name = "txtDataTS"
        Me.txtDataTS.Size = New System.Drawing.Size(114, 21)
        Me.txtDataTS.TabIndex = 4
        '
        'txtParityTS
        '
        Me.txtParityTS.Enabled = False
        Me.txtParityTS.Location = New System.Drawing.Point(96, 89)
        Me.txtParityTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParityTS.Name = "txtParityTS"
        Me.txtParityTS.Size = New System.Drawing.Size(114, 21)
        Me.txtParityTS.TabIndex = 3
        '
        'txtDecTS
        '
        Me.txtDecTS.Enabled = False
        Me.txtDecTS.Location = New System.Drawing.Point(168, 25)
        Me.txtDecTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDecTS.Name = "txtDecTS"
        Me.txtDecTS.Size = New System.Drawing.Size(41, 21)
        Me.txtDecTS.TabIndex = 1
        '
        'txtBaudRateTS
        '
        Me.txtBaudRateTS.Enabled = False
        Me.txtBaudRateTS.Location = New System.Drawing.Point(96, 56)
        Me.txtBaudRateTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaudRateTS.Name = "txtBaudRateTS"
        Me.txtBaudRateTS.Size = New System.Drawing.Size(114, 21)
        Me.txtBaudRateTS.TabIndex = 2
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(28, 220)
        Me.Label44.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(65, 15)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "Firmware :"
        '
        'txtVerTS
        '
        Me.txtVerTS.Enabled = False
        Me.txtVerTS.Location = New System.Drawing.Point(96, 217)
        Me.txtVerTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVerTS.Name = "txtVerTS"
        Me.txtVerTS.Size = New System.Drawing.Size(54, 21)
        Me.txtVerTS.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(35, 188)
        Me.Label45.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(58, 15)
        Me.Label45.TabIndex = 27
        Me.Label45.Text = "Protocol :"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(37, 124)
        Me.Label46.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(56, 15)
        Me.Label46.TabIndex = 25
        Me.Label46.Text = "Data Bit :"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(50, 92)
        Me.Label47.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 15)
        Me.Label47.TabIndex = 23
        Me.Label47.Text = "Parity :"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(140, 28)
        Me.Label48.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 15)
        Me.Label48.TabIndex = 20
        Me.Label48.Text = "Dec"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(74, 28)
        Me.Label50.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(28, 15)
        Me.Label50.TabIndex = 18
        Me.Label50.Text = "Hex"
        '
        'txtHexTS
        '
        Me.txtHexTS.Enabled = False
        Me.txtHexTS.Location = New System.Drawing.Point(103, 25)
        Me.txtHexTS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHexTS.Name = "txtHexTS"
        Me.txtHexTS.Size = New System.Drawing.Size(34, 21)
        Me.txtHexTS.TabIndex = 0
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(22, 60)
        Me.Label51.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(71, 15)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "Baud Rate :"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(24, 28)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(51, 15)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "Station :"
        '
        'grpDO
        '
        Me.grpDO.Controls.Add(Me.txtDO)
        Me.grpDO.Controls.Add(Me.Label28)
        Me.grpDO.Controls.Add(Me.cmdDO8)
        Me.grpDO.Controls.Add(Me.cmdDO9)
        Me.grpDO.Controls.Add(Me.cmdDO10)
        Me.grpDO.Controls.Add(Me.cmdDO11)
        Me.grpDO.Controls.Add(Me.cmdDO0)
        Me.grpDO.Controls.Add(Me.cmdDO1)
        Me.grpDO.Controls.Add(Me.cmdDO2)
        Me.grpDO.Controls.Add(Me.cmdDO3)
        Me.grpDO.Controls.Add(Me.cmdDO4)
        Me.grpDO.Controls.Add(Me.cmdDO5)
        Me.grpDO.Controls.Add(Me.cmdDO6)
        Me.grpDO.Controls.Add(Me.cmdDO7)
        Me.grpDO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDO.Location = New System.Drawing.Point(12, 279)
        Me.grpDO.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDO.Name = "grpDO"
        Me.grpDO.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDO.Size = New System.Drawing.Size(509, 101)
        Me.grpDO.TabIndex = 23
        Me.grpDO.TabStop = False
        Me.grpDO.Text = " Digital Output "
        '
        'txtDO
        '
        Me.txtDO.Location = New System.Drawing.Point(371, 37)
        Me.txtDO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDO.Name = "txtDO"
        Me.txtDO.ReadOnly = True
        Me.txtDO.Size = New System.Drawing.Size(100, 21)
        Me.txtDO.TabIndex = 49
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(368, 19)
        Me.Label28.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(113, 15)
        Me.Label28.TabIndex = 48
        Me.Label28.Text = "Digital Output (Hex)"
        '
        'cmdDO8
        '
        Me.cmdDO8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDO8.Image = CType(resources.GetObject("cmdDO8.Image"), System.Drawing.Image)
        Me.cmdDO8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdDO8.Location = New System.Drawing.Point(305, 55)
        Me.cmdDO8.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDO8.Name = "cmdDO8"
        Me.cmdDO8.Size = New System.Drawing.Size(40, 37)
        Me.cmdDO8.TabIndex = 47
        Me.cmdDO8.Text = "DO 8"
        Me.cmdDO8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdDO8.UseVisualStyleBackColor = True
    End Sub
End Class
