Partial Class DatabaseForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'TabController
        '
        Me.TabController.Location = New System.Drawing.Point(4, 22)
        Me.TabController.Name = "TabController"
        Me.TabController.Padding = New System.Windows.Forms.Padding(3)
        Me.TabController.Size = New System.Drawing.Size(1197, 618)
        Me.TabController.TabIndex = 1
        Me.TabController.Text = "Controller Information"
        '
        'SSTabController
        '
        Me.SSTabController.Controls.Add(Me.TabSystemInfo)
        Me.SSTabController.Controls.Add(Me.TabTagName)
        Me.SSTabController.Controls.Add(Me.TabDigital)
        Me.SSTabController.Controls.Add(Me.TabAnalog)
        Me.SSTabController.Controls.Add(Me.TabCateAllTags)
        Me.SSTabController.Controls.Add(Me.TabFunBlock)
        Me.SSTabController.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabController.Location = New System.Drawing.Point(6, 6)
        Me.SSTabController.Name = "SSTabController"
        Me.SSTabController.SelectedIndex = 0
        Me.SSTabController.Size = New System.Drawing.Size(1082, 607)
        Me.SSTabController.TabIndex = 13
        '
        'TabSystemInfo
        '
        Me.TabSystemInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabSystemInfo.Controls.Add(Me.grpLastShutdown)
        Me.TabSystemInfo.Controls.Add(Me.grpTempProtectPoint)
        Me.TabSystemInfo.Controls.Add(Me.GridCommRatio)
        Me.TabSystemInfo.Controls.Add(Me.Label6)
        Me.TabSystemInfo.Controls.Add(Me.grpBasicInfo)
        Me.TabSystemInfo.Controls.Add(Me.grpMisc)
        Me.TabSystemInfo.Controls.Add(Me.grpHistTemp)
        Me.TabSystemInfo.Controls.Add(Me.grpSysStatus)
        Me.TabSystemInfo.Controls.Add(Me.grpRedund)
        Me.TabSystemInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSystemInfo.Location = New System.Drawing.Point(4, 24)
        Me.TabSystemInfo.Name = "TabSystemInfo"
        Me.TabSystemInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSystemInfo.Size = New System.Drawing.Size(1074, 579)
        Me.TabSystemInfo.TabIndex = 1
        Me.TabSystemInfo.Text = "System Info"
        '
        'grpLastShutdown
        '
        Me.grpLastShutdown.Controls.Add(Me.lblLastShutTime)
        Me.grpLastShutdown.Controls.Add(Me.lblLastShutDate)
        Me.grpLastShutdown.Controls.Add(Me.lblTime)
        Me.grpLastShutdown.Controls.Add(Me.lblDate)
        Me.grpLastShutdown.Location = New System.Drawing.Point(395, 398)
        Me.grpLastShutdown.Name = "grpLastShutdown"
        Me.grpLastShutdown.Size = New System.Drawing.Size(217, 71)
        Me.grpLastShutdown.TabIndex = 68
        Me.grpLastShutdown.TabStop = False
        Me.grpLastShutdown.Text = " Last Shutdown "
        '
        'lblLastShutTime
        '
        Me.lblLastShutTime.Location = New System.Drawing.Point(20, 46)
        Me.lblLastShutTime.Name = "lblLastShutTime"
        Me.lblLastShutTime.Size = New System.Drawing.Size(40, 15)
        Me.lblLastShutTime.TabIndex = 12
        Me.lblLastShutTime.Text = "Time"
        Me.lblLastShutTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastShutDate
        '
        Me.lblLastShutDate.Location = New System.Drawing.Point(20, 21)
        Me.lblLastShutDate.Name = "lblLastShutDate"
        Me.lblLastShutDate.Size = New System.Drawing.Size(40, 15)
        Me.lblLastShutDate.TabIndex = 11
        Me.lblLastShutDate.Text = "Date"
        Me.lblLastShutDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.White
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTime.ForeColor = System.Drawing.Color.Blue
        Me.lblTime.Location = New System.Drawing.Point(63, 45)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(120, 16)
        Me.lblTime.TabIndex = 8
        Me.lblTime.Text = "0"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.White
        Me.lblDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDate.ForeColor = System.Drawing.Color.Blue
        Me.lblDate.Location = New System.Drawing.Point(63, 20)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(120, 16)
        Me.lblDate.TabIndex = 7
        Me.lblDate.Text = "0"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpTempProtectPoint
        '
        Me.grpTempProtectPoint.Controls.Add(Me.TempProtectPointLowLabel)
        Me.grpTempProtectPoint.Controls.Add(Me.lblTPPHigh)
        Me.grpTempProtectPoint.Controls.Add(Me.lblProtectLowTemp)
        Me.grpTempProtectPoint.Controls.Add(Me.lblProtectHighTemp)
        Me.grpTempProtectPoint.Location = New System.Drawing.Point(395, 312)
        Me.grpTempProtectPoint.Name = "grpTempProtectPoint"
        Me.grpTempProtectPoint.Size = New System.Drawing.Size(217, 71)
        Me.grpTempProtectPoint.TabIndex = 67
        Me.grpTempProtectPoint.TabStop = False
        Me.grpTempProtectPoint.Text = " Temperature Protection Point "
        '
        'TempProtectPointLowLabel
        '
        Me.TempProtectPointLowLabel.Location = New System.Drawing.Point(20, 46)
        Me.TempProtectPointLowLabel.Name = "TempProtectPointLowLabel"
        Me.TempProtectPointLowLabel.Size = New System.Drawing.Size(50, 15)
        Me.TempProtectPointLowLabel.TabIndex = 12
        Me.TempProtectPointLowLabel.Text = "Low"
        Me.TempProtectPointLowLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTPPHigh
        '
        Me.lblTPPHigh.Location = New System.Drawing.Point(20, 21)
        Me.lblTPPHigh.Name = "lblTPPHigh"
        Me.lblTPPHigh.Size = New System.Drawing.Size(50, 15)
        Me.lblTPPHigh.TabIndex = 11
        Me.lblTPPHigh.Text = "High"
        Me.lblTPPHigh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProtectLowTemp
        '
        Me.lblProtectLowTemp.BackColor = System.Drawing.Color.White
        Me.lblProtectLowTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProtectLowTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblProtectLowTemp.Location = New System.Drawing.Point(73, 45)
        Me.lblProtectLowTemp.Name = "lblProtectLowTemp"
        Me.lblProtectLowTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblProtectLowTemp.TabIndex = 8
        Me.lblProtectLowTemp.Text = "0 °C"
        Me.lblProtectLowTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProtectHighTemp
        '
        Me.lblProtectHighTemp.BackColor = System.Drawing.Color.White
        Me.lblProtectHighTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProtectHighTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblProtectHighTemp.Location = New System.Drawing.Point(73, 20)
        Me.lblProtectHighTemp.Name = "lblProtectHighTemp"
        Me.lblProtectHighTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblProtectHighTemp.TabIndex = 7
        Me.lblProtectHighTemp.Text = "0 °C"
        Me.lblProtectHighTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridCommRatio
        '
        Me.GridCommRatio.AllowUserToAddRows = False
        Me.GridCommRatio.AllowUserToDeleteRows = False
        Me.GridCommRatio.AllowUserToResizeColumns = False
        Me.GridCommRatio.AllowUserToResizeRows = False
        Me.GridCommRatio.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridCommRatio.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridCommRatio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCommRatio.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn65, Me.DataGridViewTextBoxColumn66, Me.DataGridViewTextBoxColumn67})
        Me.GridCommRatio.Location = New System.Drawing.Point(632, 51)
        Me.GridCommRatio.MultiSelect = False
        Me.GridCommRatio.Name = "GridCommRatio"
        Me.GridCommRatio.ReadOnly = True
        Me.GridCommRatio.RowHeadersVisible = False
        Me.GridCommRatio.RowTemplate.Height = 20
        Me.GridCommRatio.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GridCommRatio.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCommRatio.Size = New System.Drawing.Size(222, 246)
        Me.GridCommRatio.TabIndex = 66
        '
        'DataGridViewTextBoxColumn65
        '
        Me.DataGridViewTextBoxColumn65.HeaderText = "Port"
        Me.DataGridViewTextBoxColumn65.Name = "DataGridViewTextBoxColumn65"
        Me.DataGridViewTextBoxColumn65.ReadOnly = True
        Me.DataGridViewTextBoxColumn65.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn65.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn65.Width = 60
        '
        'DataGridViewTextBoxColumn66
        '
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn66.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn66.HeaderText = "Successful"
        Me.DataGridViewTextBoxColumn66.Name = "DataGridViewTextBoxColumn66"
        Me.DataGridViewTextBoxColumn66.ReadOnly = True
        Me.DataGridViewTextBoxColumn66.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn66.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn66.Width = 80
        '
        'DataGridViewTextBoxColumn67
        '
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        Me.DataGridViewTextBoxColumn67.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn67.HeaderText = "Failed"
        Me.DataGridViewTextBoxColumn67.Name = "DataGridViewTextBoxColumn67"
        Me.DataGridViewTextBoxColumn67.ReadOnly = True
        Me.DataGridViewTextBoxColumn67.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn67.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn67.Width = 80
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(630, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(169, 15)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "Communication Ratio (1/min)"
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.lblFirmware)
        Me.grpBasicInfo.Controls.Add(Me.lblSerialNumber)
        Me.grpBasicInfo.Controls.Add(Me.lblInterTemp)
        Me.grpBasicInfo.Controls.Add(Me.FirmwareVersionLabel)
        Me.grpBasicInfo.Controls.Add(Me.SerialNoLabel)
        Me.grpBasicInfo.Controls.Add(Me.lblTemp)
        Me.grpBasicInfo.Location = New System.Drawing.Point(30, 30)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(344, 95)
        Me.grpBasicInfo.TabIndex = 64
        Me.grpBasicInfo.TabStop = False
        Me.grpBasicInfo.Text = " Basic Information "
        '
        'lblFirmware
        '
        Me.lblFirmware.BackColor = System.Drawing.Color.White
        Me.lblFirmware.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFirmware.ForeColor = System.Drawing.Color.Blue
        Me.lblFirmware.Location = New System.Drawing.Point(106, 21)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(219, 16)
        Me.lblFirmware.TabIndex = 68
        Me.lblFirmware.Text = "0"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.Color.White
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblSerialNumber.Location = New System.Drawing.Point(106, 44)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(219, 16)
        Me.lblSerialNumber.TabIndex = 66
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInterTemp
        '
        Me.lblInterTemp.BackColor = System.Drawing.Color.White
        Me.lblInterTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInterTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblInterTemp.Location = New System.Drawing.Point(106, 67)
        Me.lblInterTemp.Name = "lblInterTemp"
        Me.lblInterTemp.Size = New System.Drawing.Size(219, 16)
        Me.lblInterTemp.TabIndex = 64
        Me.lblInterTemp.Text = "0 °C"
        Me.lblInterTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FirmwareVersionLabel
        '
        Me.FirmwareVersionLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FirmwareVersionLabel.Location = New System.Drawing.Point(16, 21)
        Me.FirmwareVersionLabel.Name = "FirmwareVersionLabel"
        Me.FirmwareVersionLabel.Size = New System.Drawing.Size(87, 15)
        Me.FirmwareVersionLabel.TabIndex = 69
        Me.FirmwareVersionLabel.Text = "Firmware"
        Me.FirmwareVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SerialNoLabel
        '
        Me.SerialNoLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SerialNoLabel.Location = New System.Drawing.Point(16, 45)
        Me.SerialNoLabel.Name = "SerialNoLabel"
        Me.SerialNoLabel.Size = New System.Drawing.Size(87, 15)
        Me.SerialNoLabel.TabIndex = 67
        Me.SerialNoLabel.Text = "Serial Number"
        Me.SerialNoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTemp
        '
        Me.lblTemp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTemp.Location = New System.Drawing.Point(16, 68)
        Me.lblTemp.Name = "lblTemp"
        Me.lblTemp.Size = New System.Drawing.Size(87, 15)
        Me.lblTemp.TabIndex = 65
        Me.lblTemp.Text = "Temperature"
        Me.lblTemp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMisc
        '
        Me.grpMisc.Controls.Add(Me.ScanTimeFlagShortLabel)
        Me.grpMisc.Controls.Add(Me.lblScanTimeFlag)
        Me.grpMisc.Controls.Add(Me.lblPowerOnCount)
        Me.grpMisc.Controls.Add(Me.lblPowerOnHour)
        Me.grpMisc.Controls.Add(Me.lblScanCycleTime)
        Me.grpMisc.Controls.Add(Me.lblDownloadNum)
        Me.grpMisc.Controls.Add(Me.lblControllerFault)
        Me.grpMisc.Controls.Add(Me.lblLCMCtrol)
        Me.grpMisc.Controls.Add(Me.PowerOnCountShortLabel)
        Me.grpMisc.Controls.Add(Me.PowerOnHourShortLabel)
        Me.grpMisc.Controls.Add(Me.ScanCycleTimeShortLabel)
        Me.grpMisc.Controls.Add(Me.DownloadNumShortLabel)
        Me.grpMisc.Controls.Add(Me.ControllerFaultShortLabel)
        Me.grpMisc.Controls.Add(Me.LcmShortLabel)
        Me.grpMisc.Location = New System.Drawing.Point(30, 140)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Size = New System.Drawing.Size(344, 243)
        Me.grpMisc.TabIndex = 61
        Me.grpMisc.TabStop = False
        Me.grpMisc.Text = " Miscellaneous "
        '
        'ScanTimeFlagShortLabel
        '
        Me.ScanTimeFlagShortLabel.Location = New System.Drawing.Point(29, 88)
        Me.ScanTimeFlagShortLabel.Name = "ScanTimeFlagShortLabel"
        Me.ScanTimeFlagShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.ScanTimeFlagShortLabel.TabIndex = 73
        Me.ScanTimeFlagShortLabel.Text = "Scan Time Flag"
        Me.ScanTimeFlagShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblScanTimeFlag
        '
        Me.lblScanTimeFlag.BackColor = System.Drawing.Color.White
        Me.lblScanTimeFlag.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScanTimeFlag.ForeColor = System.Drawing.Color.Blue
        Me.lblScanTimeFlag.Location = New System.Drawing.Point(211, 87)
        Me.lblScanTimeFlag.Name = "lblScanTimeFlag"
        Me.lblScanTimeFlag.Size = New System.Drawing.Size(97, 16)
        Me.lblScanTimeFlag.TabIndex = 72
        Me.lblScanTimeFlag.Text = "0"
        Me.lblScanTimeFlag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPowerOnCount
        '
        Me.lblPowerOnCount.BackColor = System.Drawing.Color.White
        Me.lblPowerOnCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPowerOnCount.ForeColor = System.Drawing.Color.Blue
        Me.lblPowerOnCount.Location = New System.Drawing.Point(211, 171)
        Me.lblPowerOnCount.Name = "lblPowerOnCount"
        Me.lblPowerOnCount.Size = New System.Drawing.Size(97, 16)
        Me.lblPowerOnCount.TabIndex = 70
        Me.lblPowerOnCount.Text = "0"
        Me.lblPowerOnCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPowerOnHour
        '
        Me.lblPowerOnHour.BackColor = System.Drawing.Color.White
        Me.lblPowerOnHour.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPowerOnHour.ForeColor = System.Drawing.Color.Blue
        Me.lblPowerOnHour.Location = New System.Drawing.Point(211, 143)
        Me.lblPowerOnHour.Name = "lblPowerOnHour"
        Me.lblPowerOnHour.Size = New System.Drawing.Size(97, 16)
        Me.lblPowerOnHour.TabIndex = 68
        Me.lblPowerOnHour.Text = "0"
        Me.lblPowerOnHour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScanCycleTime
        '
        Me.lblScanCycleTime.BackColor = System.Drawing.Color.White
        Me.lblScanCycleTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScanCycleTime.ForeColor = System.Drawing.Color.Blue
        Me.lblScanCycleTime.Location = New System.Drawing.Point(211, 115)
        Me.lblScanCycleTime.Name = "lblScanCycleTime"
        Me.lblScanCycleTime.Size = New System.Drawing.Size(97, 16)
        Me.lblScanCycleTime.TabIndex = 66
        Me.lblScanCycleTime.Text = "0"
        Me.lblScanCycleTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDownloadNum
        '
        Me.lblDownloadNum.BackColor = System.Drawing.Color.White
        Me.lblDownloadNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDownloadNum.ForeColor = System.Drawing.Color.Blue
        Me.lblDownloadNum.Location = New System.Drawing.Point(211, 199)
        Me.lblDownloadNum.Name = "lblDownloadNum"
        Me.lblDownloadNum.Size = New System.Drawing.Size(97, 16)
        Me.lblDownloadNum.TabIndex = 64
        Me.lblDownloadNum.Text = "0"
        Me.lblDownloadNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblControllerFault
        '
        Me.lblControllerFault.BackColor = System.Drawing.Color.White
        Me.lblControllerFault.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblControllerFault.ForeColor = System.Drawing.Color.Blue
        Me.lblControllerFault.Location = New System.Drawing.Point(211, 59)
        Me.lblControllerFault.Name = "lblControllerFault"
        Me.lblControllerFault.Size = New System.Drawing.Size(97, 16)
        Me.lblControllerFault.TabIndex = 62
        Me.lblControllerFault.Text = "0"
        Me.lblControllerFault.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLCMCtrol
        '
        Me.lblLCMCtrol.BackColor = System.Drawing.Color.White
        Me.lblLCMCtrol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLCMCtrol.ForeColor = System.Drawing.Color.Blue
        Me.lblLCMCtrol.Location = New System.Drawing.Point(211, 31)
        Me.lblLCMCtrol.Name = "lblLCMCtrol"
        Me.lblLCMCtrol.Size = New System.Drawing.Size(97, 16)
        Me.lblLCMCtrol.TabIndex = 60
        Me.lblLCMCtrol.Text = "0"
        Me.lblLCMCtrol.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PowerOnCountShortLabel
        '
        Me.PowerOnCountShortLabel.Location = New System.Drawing.Point(29, 172)
        Me.PowerOnCountShortLabel.Name = "PowerOnCountShortLabel"
        Me.PowerOnCountShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.PowerOnCountShortLabel.TabIndex = 71
        Me.PowerOnCountShortLabel.Text = "Power On Count"
        Me.PowerOnCountShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PowerOnHourShortLabel
        '
        Me.PowerOnHourShortLabel.Location = New System.Drawing.Point(29, 144)
        Me.PowerOnHourShortLabel.Name = "PowerOnHourShortLabel"
        Me.PowerOnHourShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.PowerOnHourShortLabel.TabIndex = 69
        Me.PowerOnHourShortLabel.Text = "Power On Hours (hr)"
        Me.PowerOnHourShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScanCycleTimeShortLabel
        '
        Me.ScanCycleTimeShortLabel.Location = New System.Drawing.Point(29, 116)
        Me.ScanCycleTimeShortLabel.Name = "ScanCycleTimeShortLabel"
        Me.ScanCycleTimeShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.ScanCycleTimeShortLabel.TabIndex = 67
        Me.ScanCycleTimeShortLabel.Text = "Scan Cycle Time (ms)"
        Me.ScanCycleTimeShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DownloadNumShortLabel
        '
        Me.DownloadNumShortLabel.Location = New System.Drawing.Point(29, 200)
        Me.DownloadNumShortLabel.Name = "DownloadNumShortLabel"
        Me.DownloadNumShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.DownloadNumShortLabel.TabIndex = 65
        Me.DownloadNumShortLabel.Text = "Downloading Number of Times"
        Me.DownloadNumShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ControllerFaultShortLabel
        '
        Me.ControllerFaultShortLabel.Location = New System.Drawing.Point(29, 60)
        Me.ControllerFaultShortLabel.Name = "ControllerFaultShortLabel"
        Me.ControllerFaultShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.ControllerFaultShortLabel.TabIndex = 63
        Me.ControllerFaultShortLabel.Text = "Controller Fault Status"
        Me.ControllerFaultShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LcmShortLabel
        '
        Me.LcmShortLabel.Location = New System.Drawing.Point(29, 32)
        Me.LcmShortLabel.Name = "LcmShortLabel"
        Me.LcmShortLabel.Size = New System.Drawing.Size(179, 15)
        Me.LcmShortLabel.TabIndex = 61
        Me.LcmShortLabel.Text = "LCM Control Register"
        Me.LcmShortLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHistTemp
        '
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMax)
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMin)
        Me.grpHistTemp.Controls.Add(Me.lblHistMaxTemp)
        Me.grpHistTemp.Controls.Add(Me.lblHistMinTemp)
        Me.grpHistTemp.Location = New System.Drawing.Point(395, 226)
        Me.grpHistTemp.Name = "grpHistTemp"
        Me.grpHistTemp.Size = New System.Drawing.Size(217, 71)
        Me.grpHistTemp.TabIndex = 16
        Me.grpHistTemp.TabStop = False
        Me.grpHistTemp.Text = " History Temperature "
        '
        'lblHisTempMax
        '
        Me.lblHisTempMax.Location = New System.Drawing.Point(20, 46)
        Me.lblHisTempMax.Name = "lblHisTempMax"
        Me.lblHisTempMax.Size = New System.Drawing.Size(50, 15)
        Me.lblHisTempMax.TabIndex = 12
        Me.lblHisTempMax.Text = "Max"
        Me.lblHisTempMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHisTempMin
        '
        Me.lblHisTempMin.Location = New System.Drawing.Point(20, 21)
        Me.lblHisTempMin.Name = "lblHisTempMin"
        Me.lblHisTempMin.Size = New System.Drawing.Size(50, 15)
        Me.lblHisTempMin.TabIndex = 11
        Me.lblHisTempMin.Text = "Min"
        Me.lblHisTempMin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHistMaxTemp
        '
        Me.lblHistMaxTemp.BackColor = System.Drawing.Color.White
        Me.lblHistMaxTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistMaxTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblHistMaxTemp.Location = New System.Drawing.Point(73, 45)
        Me.lblHistMaxTemp.Name = "lblHistMaxTemp"
        Me.lblHistMaxTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblHistMaxTemp.TabIndex = 8
        Me.lblHistMaxTemp.Text = "0 °C"
        Me.lblHistMaxTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHistMinTemp
        '
        Me.lblHistMinTemp.BackColor = System.Drawing.Color.White
        Me.lblHistMinTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHistMinTemp.ForeColor = System.Drawing.Color.Blue
        Me.lblHistMinTemp.Location = New System.Drawing.Point(73, 20)
        Me.lblHistMinTemp.Name = "lblHistMinTemp"
        Me.lblHistMinTemp.Size = New System.Drawing.Size(90, 16)
        Me.lblHistMinTemp.TabIndex = 7
        Me.lblHistMinTemp.Text = "0 °C"
        Me.lblHistMinTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpSysStatus
        '
        Me.grpSysStatus.Controls.Add(Me.lblSysStatus2)
        Me.grpSysStatus.Controls.Add(Me.lblSysStatus1)
        Me.grpSysStatus.Controls.Add(Me.lblStatus2)
        Me.grpSysStatus.Controls.Add(Me.lblStatus1)
        Me.grpSysStatus.Location = New System.Drawing.Point(395, 140)
        Me.grpSysStatus.Name = "grpSysStatus"
        Me.grpSysStatus.Size = New System.Drawing.Size(217, 71)
        Me.grpSysStatus.TabIndex = 15
        Me.grpSysStatus.TabStop = False
        Me.grpSysStatus.Text = " System Status "
        '
        'lblSysStatus2
        '
        Me.lblSysStatus2.AutoSize = True
        Me.lblSysStatus2.Location = New System.Drawing.Point(56, 46)
        Me.lblSysStatus2.Name = "lblSysStatus2"
        Me.lblSysStatus2.Size = New System.Drawing.Size(14, 15)
        Me.lblSysStatus2.TabIndex = 12
        Me.lblSysStatus2.Text = "2"
        '
        'lblSysStatus1
        '
        Me.lblSysStatus1.AutoSize = True
        Me.lblSysStatus1.Location = New System.Drawing.Point(56, 21)
        Me.lblSysStatus1.Name = "lblSysStatus1"
        Me.lblSysStatus1.Size = New System.Drawing.Size(14, 15)
        Me.lblSysStatus1.TabIndex = 11
        Me.lblSysStatus1.Text = "1"
        '
        'lblStatus2
        '
        Me.lblStatus2.BackColor = System.Drawing.Color.White
        Me.lblStatus2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus2.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus2.Location = New System.Drawing.Point(73, 45)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(90, 16)
        Me.lblStatus2.TabIndex = 8
        Me.lblStatus2.Text = "0"
        Me.lblStatus2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus1
        '
        Me.lblStatus1.BackColor = System.Drawing.Color.White
        Me.lblStatus1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatus1.ForeColor = System.Drawing.Color.Blue
        Me.lblStatus1.Location = New System.Drawing.Point(73, 20)
        Me.lblStatus1.Name = "lblStatus1"
        Me.lblStatus1.Size = New System.Drawing.Size(90, 16)
        Me.lblStatus1.TabIndex = 7
        Me.lblStatus1.Text = "0"
        Me.lblStatus1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpRedund
        '
        Me.grpRedund.Controls.Add(Me.lblRedunStatus)
        Me.grpRedund.Controls.Add(Me.lblRedunSyncTime)
        Me.grpRedund.Controls.Add(Me.lblRedunSelect)
        Me.grpRedund.Controls.Add(Me.lblStatus)
        Me.grpRedund.Controls.Add(Me.OverTempLabel)
        Me.grpRedund.Controls.Add(Me.lblCond)
        Me.grpRedund.Location = New System.Drawing.Point(395, 30)
        Me.grpRedund.Name = "grpRedund"
        Me.grpRedund.Size = New System.Drawing.Size(217, 95)
        Me.grpRedund.TabIndex = 15
        Me.grpRedund.TabStop = False
        Me.grpRedund.Text = " Redundancy "
        '
        'lblRedunStatus
        '
        Me.lblRedunStatus.BackColor = System.Drawing.Color.White
        Me.lblRedunStatus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRedunStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblRedunStatus.Location = New System.Drawing.Point(131, 67)
        Me.lblRedunStatus.Name = "lblRedunStatus"
        Me.lblRedunStatus.Size = New System.Drawing.Size(73, 16)
        Me.lblRedunStatus.TabIndex = 44
        Me.lblRedunStatus.Text = "0"
        Me.lblRedunStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRedunSyncTime
        '
        Me.lblRedunSyncTime.BackColor = System.Drawing.Color.White
        Me.lblRedunSyncTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRedunSyncTime.ForeColor = System.Drawing.Color.Blue
        Me.lblRedunSyncTime.Location = New System.Drawing.Point(131, 44)
        Me.lblRedunSyncTime.Name = "lblRedunSyncTime"
        Me.lblRedunSyncTime.Size = New System.Drawing.Size(73, 16)
        Me.lblRedunSyncTime.TabIndex = 8
        Me.lblRedunSyncTime.Text = "0"
        Me.lblRedunSyncTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRedunSelect
        '
        Me.lblRedunSelect.BackColor = System.Drawing.Color.White
        Me.lblRedunSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRedunSelect.ForeColor = System.Drawing.Color.Blue
        Me.lblRedunSelect.Location = New System.Drawing.Point(131, 21)
        Me.lblRedunSelect.Name = "lblRedunSelect"
        Me.lblRedunSelect.Size = New System.Drawing.Size(73, 16)
        Me.lblRedunSelect.TabIndex = 7
        Me.lblRedunSelect.Text = "0"
        Me.lblRedunSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(7, 68)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(121, 15)
        Me.lblStatus.TabIndex = 45
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OverTempLabel
        '
        Me.OverTempLabel.Location = New System.Drawing.Point(7, 45)
        Me.OverTempLabel.Name = "OverTempLabel"
        Me.OverTempLabel.Size = New System.Drawing.Size(121, 15)
        Me.OverTempLabel.TabIndex = 12
        Me.OverTempLabel.Text = "Operating Time (ms)"
        Me.OverTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCond
        '
        Me.lblCond.Location = New System.Drawing.Point(7, 21)
        Me.lblCond.Name = "lblCond"
        Me.lblCond.Size = New System.Drawing.Size(121, 15)
        Me.lblCond.TabIndex = 11
        Me.lblCond.Text = "Condition"
        Me.lblCond.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabTagName
        '
        Me.TabTagName.BackColor = System.Drawing.SystemColors.Control
        Me.TabTagName.Controls.Add(Me.SSTabTagName)
        Me.TabTagName.Location = New System.Drawing.Point(4, 24)
        Me.TabTagName.Name = "TabTagName"
        Me.TabTagName.Size = New System.Drawing.Size(1074, 579)
        Me.TabTagName.TabIndex = 5
        Me.TabTagName.Text = "Tag Configuration"
        '
        'SSTabTagName
        '
        Me.SSTabTagName.Controls.Add(Me.TabCategory)
        Me.SSTabTagName.Controls.Add(Me.TabTag)
        Me.SSTabTagName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabTagName.Location = New System.Drawing.Point(13, 12)
        Me.SSTabTagName.Name = "SSTabTagName"
        Me.SSTabTagName.SelectedIndex = 0
        Me.SSTabTagName.Size = New System.Drawing.Size(945, 575)
        Me.SSTabTagName.TabIndex = 5
        '
        'TabCategory
        '
        Me.TabCategory.BackColor = System.Drawing.SystemColors.Control
        Me.TabCategory.Controls.Add(Me.grpSubClass)
        Me.TabCategory.Controls.Add(Me.grpMainClass)
        Me.TabCategory.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabCategory.Location = New System.Drawing.Point(4, 24)
        Me.TabCategory.Name = "TabCategory"
        Me.TabCategory.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCategory.Size = New System.Drawing.Size(937, 547)
        Me.TabCategory.TabIndex = 1
        Me.TabCategory.Text = "Category"
        '
        'grpSubClass
        '
        Me.grpSubClass.Controls.Add(Me.SDesc)
        Me.grpSubClass.Controls.Add(Me.SubID)
        Me.grpSubClass.Controls.Add(Me.lblAlarmSDescChi)
        Me.grpSubClass.Controls.Add(Me.lblSubID)
        Me.grpSubClass.Controls.Add(Me.btnPrevious2)
        Me.grpSubClass.Controls.Add(Me.btnNext2)
        Me.grpSubClass.Controls.Add(Me.btnLast2)
        Me.grpSubClass.Controls.Add(Me.btnFirst2)
        Me.grpSubClass.Controls.Add(Me.lblSubStatus)
        Me.grpSubClass.Controls.Add(Me.lblSubRecord)
        Me.grpSubClass.Controls.Add(Me.btnRollBack2)
        Me.grpSubClass.Controls.Add(Me.btnAdd2)
        Me.grpSubClass.Controls.Add(Me.btnUpdate2)
        Me.grpSubClass.Controls.Add(Me.btnDel2)
        Me.grpSubClass.Controls.Add(Me.btnCommit2)
        Me.grpSubClass.Controls.Add(Me.btnQuery2)
        Me.grpSubClass.Controls.Add(Me.GridCategorySub)
        Me.grpSubClass.Location = New System.Drawing.Point(6, 196)
        Me.grpSubClass.Name = "grpSubClass"
        Me.grpSubClass.Size = New System.Drawing.Size(872, 323)
        Me.grpSubClass.TabIndex = 24
        Me.grpSubClass.TabStop = False
        Me.grpSubClass.Text = " Secondary  Category "
        '
        'SDesc
        '
        Me.SDesc.Location = New System.Drawing.Point(84, 57)
        Me.SDesc.MaxLength = 100
        Me.SDesc.Name = "SDesc"
        Me.SDesc.Size = New System.Drawing.Size(500, 21)
        Me.SDesc.TabIndex = 11
        Me.SDesc.Tag = ""
        '
        'SubID
        '
        Me.SubID.Location = New System.Drawing.Point(465, 25)
        Me.SubID.MaxLength = 2
        Me.SubID.Name = "SubID"
        Me.SubID.Size = New System.Drawing.Size(46, 21)
        Me.SubID.TabIndex = 10
        Me.SubID.Tag = "Key"
        Me.SubID.Visible = False
        '
        'lblAlarmSDescChi
        '
        Me.lblAlarmSDescChi.Location = New System.Drawing.Point(12, 60)
        Me.lblAlarmSDescChi.Name = "lblAlarmSDescChi"
        Me.lblAlarmSDescChi.Size = New System.Drawing.Size(70, 15)
        Me.lblAlarmSDescChi.TabIndex = 105
        Me.lblAlarmSDescChi.Text = "Description"
        Me.lblAlarmSDescChi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubID
        '
        Me.lblSubID.Location = New System.Drawing.Point(383, 28)
        Me.lblSubID.Name = "lblSubID"
        Me.lblSubID.Size = New System.Drawing.Size(80, 15)
        Me.lblSubID.TabIndex = 104
        Me.lblSubID.Text = "Secondary ID"
        Me.lblSubID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubID.Visible = False
        '
        'lblSubStatus
        '
        Me.lblSubStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblSubStatus.Location = New System.Drawing.Point(140, 302)
        Me.lblSubStatus.Name = "lblSubStatus"
        Me.lblSubStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblSubStatus.TabIndex = 39
        Me.lblSubStatus.Text = "Status :"
        Me.lblSubStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubRecord
        '
        Me.lblSubRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblSubRecord.Location = New System.Drawing.Point(14, 302)
        Me.lblSubRecord.Name = "lblSubRecord"
        Me.lblSubRecord.Size = New System.Drawing.Size(110, 15)
        Me.lblSubRecord.TabIndex = 38
        Me.lblSubRecord.Text = "Record :"
        Me.lblSubRecord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCategorySub
        '
        Me.GridCategorySub.AllowUserToAddRows = False
        Me.GridCategorySub.AllowUserToDeleteRows = False
        Me.GridCategorySub.AllowUserToResizeColumns = False
        Me.GridCategorySub.AllowUserToResizeRows = False
        Me.GridCategorySub.BackgroundColor = System.Drawing.Color.White
        Me.GridCategorySub.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCategorySub.Location = New System.Drawing.Point(12, 85)
        Me.GridCategorySub.MultiSelect = False
        Me.GridCategorySub.Name = "GridCategorySub"
        Me.GridCategorySub.RowHeadersVisible = False
        Me.GridCategorySub.RowTemplate.Height = 20
        Me.GridCategorySub.RowTemplate.ReadOnly = True
        Me.GridCategorySub.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridCategorySub.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCategorySub.Size = New System.Drawing.Size(450, 136)
        Me.GridCategorySub.TabIndex = 12
        '
        'grpMainClass
        '
        Me.grpMainClass.Controls.Add(Me.lblNotes3)
        Me.grpMainClass.Controls.Add(Me.lblNotes2)
        Me.grpMainClass.Controls.Add(Me.lblNotes1)
        Me.grpMainClass.Controls.Add(Me.lblNotes)
        Me.grpMainClass.Controls.Add(Me.btnImport)
        Me.grpMainClass.Controls.Add(Me.MDesc)
        Me.grpMainClass.Controls.Add(Me.MainID)
        Me.grpMainClass.Controls.Add(Me.lblAlarmMDescChi)
        Me.grpMainClass.Controls.Add(Me.lblMainID)
        Me.grpMainClass.Controls.Add(Me.btnPrevious1)
        Me.grpMainClass.Controls.Add(Me.btnNext1)
        Me.grpMainClass.Controls.Add(Me.btnLast1)
        Me.grpMainClass.Controls.Add(Me.btnFirst1)
        Me.grpMainClass.Controls.Add(Me.lblMainStatus)
        Me.grpMainClass.Controls.Add(Me.lblMainRecord)
        Me.grpMainClass.Controls.Add(Me.GridCategoryMain)
        Me.grpMainClass.Controls.Add(Me.btnRollBack1)
        Me.grpMainClass.Controls.Add(Me.btnAdd1)
        Me.grpMainClass.Controls.Add(Me.btnUpdate1)
        Me.grpMainClass.Controls.Add(Me.btnDel1)
        Me.grpMainClass.Controls.Add(Me.btnCommit1)
        Me.grpMainClass.Controls.Add(Me.btnQuery1)
        Me.grpMainClass.Location = New System.Drawing.Point(6, 6)
        Me.grpMainClass.Name = "grpMainClass"
        Me.grpMainClass.Size = New System.Drawing.Size(872, 184)
        Me.grpMainClass.TabIndex = 23
        Me.grpMainClass.TabStop = False
        Me.grpMainClass.Text = " Primary Category "
        '
        'lblNotes3
        '
        Me.lblNotes3.AutoSize = True
        Me.lblNotes3.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes3.Location = New System.Drawing.Point(538, 147)
        Me.lblNotes3.Name = "lblNotes3"
        Me.lblNotes3.Size = New System.Drawing.Size(112, 15)
        Me.lblNotes3.TabIndex = 110
        Me.lblNotes3.Text = "3. Realtime Trends"
        '
        'lblNotes2
        '
        Me.lblNotes2.AutoSize = True
        Me.lblNotes2.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes2.Location = New System.Drawing.Point(538, 128)
        Me.lblNotes2.Name = "lblNotes2"
        Me.lblNotes2.Size = New System.Drawing.Size(114, 15)
        Me.lblNotes2.TabIndex = 109
        Me.lblNotes2.Text = "2. Historical Trends"
        '
        'lblNotes1
        '
        Me.lblNotes1.AutoSize = True
        Me.lblNotes1.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes1.Location = New System.Drawing.Point(538, 109)
        Me.lblNotes1.Name = "lblNotes1"
        Me.lblNotes1.Size = New System.Drawing.Size(117, 15)
        Me.lblNotes1.TabIndex = 108
        Me.lblNotes1.Text = "1. Tag Configuration"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes.Location = New System.Drawing.Point(538, 90)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(449, 15)
        Me.lblNotes.TabIndex = 107
        Me.lblNotes.Tag = ""
        Me.lblNotes.Text = "Users can import the following settings from an ARControllerYYYYMMDD.mdb file"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(495, 90)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(36, 30)
        Me.btnImport.TabIndex = 106
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'MDesc
        '
        Me.MDesc.Location = New System.Drawing.Point(84, 57)
        Me.MDesc.MaxLength = 100
        Me.MDesc.Name = "MDesc"
        Me.MDesc.Size = New System.Drawing.Size(500, 21)
        Me.MDesc.TabIndex = 11
        Me.MDesc.Tag = ""
        '
        'MainID
        '
        Me.MainID.Location = New System.Drawing.Point(465, 25)
        Me.MainID.MaxLength = 2
        Me.MainID.Name = "MainID"
        Me.MainID.Size = New System.Drawing.Size(46, 21)
        Me.MainID.TabIndex = 10
        Me.MainID.Tag = "Key"
        Me.MainID.Visible = False
        '
        'lblAlarmMDescChi
        '
        Me.lblAlarmMDescChi.Location = New System.Drawing.Point(12, 60)
        Me.lblAlarmMDescChi.Name = "lblAlarmMDescChi"
        Me.lblAlarmMDescChi.Size = New System.Drawing.Size(70, 15)
        Me.lblAlarmMDescChi.TabIndex = 105
        Me.lblAlarmMDescChi.Text = "Description"
        Me.lblAlarmMDescChi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMainID
        '
        Me.lblMainID.Location = New System.Drawing.Point(399, 28)
        Me.lblMainID.Name = "lblMainID"
        Me.lblMainID.Size = New System.Drawing.Size(64, 15)
        Me.lblMainID.TabIndex = 104
        Me.lblMainID.Text = "Primary ID"
        Me.lblMainID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblMainID.Visible = False
        '
        'lblMainStatus
        '
        Me.lblMainStatus.ForeColor = System.Drawing.Color.Blue
        Me.lblMainStatus.Location = New System.Drawing.Point(140, 160)
        Me.lblMainStatus.Name = "lblMainStatus"
        Me.lblMainStatus.Size = New System.Drawing.Size(110, 15)
        Me.lblMainStatus.TabIndex = 28
        Me.lblMainStatus.Text = "Status :"
        Me.lblMainStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMainRecord
        '
        Me.lblMainRecord.ForeColor = System.Drawing.Color.Blue
        Me.lblMainRecord.Location = New System.Drawing.Point(14, 160)
        Me.lblMainRecord.Name = "lblMainRecord"
        Me.lblMainRecord.Size = New System.Drawing.Size(110, 15)
        Me.lblMainRecord.TabIndex = 27
        Me.lblMainRecord.Text = "Record :"
        Me.lblMainRecord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GridCategoryMain
        '
        Me.GridCategoryMain.AllowUserToAddRows = False
        Me.GridCategoryMain.AllowUserToDeleteRows = False
        Me.GridCategoryMain.AllowUserToResizeColumns = False
        Me.GridCategoryMain.AllowUserToResizeRows = False
        Me.GridCategoryMain.BackgroundColor = System.Drawing.Color.White
        Me.GridCategoryMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCategoryMain.Location = New System.Drawing.Point(12, 85)
        Me.GridCategoryMain.MultiSelect = False
        Me.GridCategoryMain.Name = "GridCategoryMain"
        Me.GridCategoryMain.RowHeadersVisible = False
        Me.GridCategoryMain.RowTemplate.Height = 20
        Me.GridCategoryMain.RowTemplate.ReadOnly = True
        Me.GridCategoryMain.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridCategoryMain.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCategoryMain.Size = New System.Drawing.Size(450, 72)
        Me.GridCategoryMain.TabIndex = 12
        '
        'TabTag
        '
        Me.TabTag.BackColor = System.Drawing.SystemColors.Control
        Me.TabTag.Controls.Add(Me.btnTagHelp)
        Me.TabTag.Controls.Add(Me.lblStatusTag)
        Me.TabTag.Controls.Add(Me.lblRecordTag)
        Me.TabTag.Controls.Add(Me.Category)
        Me.TabTag.Controls.Add(Me.lblCategory)
        Me.TabTag.Controls.Add(Me.Tags)
        Me.TabTag.Controls.Add(Me.lblTag)
        Me.TabTag.Controls.Add(Me.sAlias)
        Me.TabTag.Controls.Add(Me.lblAlias)
        Me.TabTag.Controls.Add(Me.lblSCateTag)
        Me.TabTag.Controls.Add(Me.cboSCateTag)
        Me.TabTag.Controls.Add(Me.lblMCateTag)
        Me.TabTag.Controls.Add(Me.cboMCateTag)
        Me.TabTag.Controls.Add(Me.btnPrevious)
        Me.TabTag.Controls.Add(Me.btnNext)
        Me.TabTag.Controls.Add(Me.btnLast)
        Me.TabTag.Controls.Add(Me.btnFirst)
        Me.TabTag.Controls.Add(Me.DataGridView1)
        Me.TabTag.Controls.Add(Me.btnRollBack)
        Me.TabTag.Controls.Add(Me.btnAdd)
        Me.TabTag.Controls.Add(Me.btnUpdate)
        Me.TabTag.Controls.Add(Me.btnDel)
        Me.TabTag.Controls.Add(Me.btnCommit)
        Me.TabTag.Controls.Add(Me.btnQuery)
        Me.TabTag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabTag.Location = New System.Drawing.Point(4, 24)
        Me.TabTag.Name = "TabTag"
        Me.TabTag.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTag.Size = New System.Drawing.Size(937, 547)
        Me.TabTag.TabIndex = 0
        Me.TabTag.Text = "Tag"
        '
        'lblStatusTag
        '
        Me.lblStatusTag.AutoSize = True
        Me.lblStatusTag.ForeColor = System.Drawing.Color.Blue
        Me.lblStatusTag.Location = New System.Drawing.Point(140, 500)
        Me.lblStatusTag.Name = "lblStatusTag"
        Me.lblStatusTag.Size = New System.Drawing.Size(48, 15)
        Me.lblStatusTag.TabIndex = 190
        Me.lblStatusTag.Text = "Status :"
        '
        'lblRecordTag
        '
        Me.lblRecordTag.AutoSize = True
        Me.lblRecordTag.ForeColor = System.Drawing.Color.Blue
        Me.lblRecordTag.Location = New System.Drawing.Point(14, 500)
        Me.lblRecordTag.Name = "lblRecordTag"
        Me.lblRecordTag.Size = New System.Drawing.Size(53, 15)
        Me.lblRecordTag.TabIndex = 189
        Me.lblRecordTag.Text = "Record :"
        '
        'Category
        '
        Me.Category.Location = New System.Drawing.Point(487, 17)
        Me.Category.MaxLength = 12
        Me.Category.Name = "Category"
        Me.Category.Size = New System.Drawing.Size(99, 21)
        Me.Category.TabIndex = 167
        Me.Category.TabStop = False
        Me.Category.Tag = ""
        Me.Category.Visible = False
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(429, 20)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(56, 15)
        Me.lblCategory.TabIndex = 188
        Me.lblCategory.Text = "Category"
        Me.lblCategory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCategory.Visible = False
        '
        'Tags
        '
        Me.Tags.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tags.Location = New System.Drawing.Point(54, 82)
        Me.Tags.MaxLength = 5
        Me.Tags.Name = "Tags"
        Me.Tags.Size = New System.Drawing.Size(58, 21)
        Me.Tags.TabIndex = 164
        Me.Tags.Tag = "Key"
        '
        'lblTag
        '
        Me.lblTag.Location = New System.Drawing.Point(14, 85)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(38, 15)
        Me.lblTag.TabIndex = 186
        Me.lblTag.Text = "Tag"
        Me.lblTag.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sAlias
        '
        Me.sAlias.Location = New System.Drawing.Point(201, 82)
        Me.sAlias.MaxLength = 100
        Me.sAlias.Name = "sAlias"
        Me.sAlias.Size = New System.Drawing.Size(505, 21)
        Me.sAlias.TabIndex = 168
        Me.sAlias.Tag = ""
        '
    End Sub

End Class
