Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'lblLastShutTime
        '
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
        Me.lblDate.Location = New System.Drawing.Point(63, 21)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(120, 16)
        Me.lblDate.TabIndex = 7
        Me.lblDate.Text = "0"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.lblFirmware)
        Me.grpBasicInfo.Controls.Add(Me.lblSerialNumber)
        Me.grpBasicInfo.Controls.Add(Me.FirmwareVersionLabel)
        Me.grpBasicInfo.Controls.Add(Me.lblSN)
        Me.grpBasicInfo.Location = New System.Drawing.Point(30, 30)
        Me.grpBasicInfo.Name = "grpBasicInfo"
        Me.grpBasicInfo.Size = New System.Drawing.Size(346, 75)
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
        Me.lblFirmware.TabIndex = 0
        Me.lblFirmware.Text = "0"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.Color.White
        Me.lblSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblSerialNumber.Location = New System.Drawing.Point(106, 45)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(219, 16)
        Me.lblSerialNumber.TabIndex = 1
        Me.lblSerialNumber.Text = "0"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FirmwareVersionLabel
        '
        Me.FirmwareVersionLabel.Location = New System.Drawing.Point(16, 21)
        Me.FirmwareVersionLabel.Name = "lblFW"
        Me.FirmwareVersionLabel.Size = New System.Drawing.Size(87, 15)
        Me.FirmwareVersionLabel.TabIndex = 69
        Me.FirmwareVersionLabel.Text = "Firmware"
        Me.FirmwareVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSN
        '
        Me.lblSN.Location = New System.Drawing.Point(16, 45)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(87, 15)
        Me.lblSN.TabIndex = 67
        Me.lblSN.Text = "Serial Number"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpMisc
        '
        Me.grpMisc.Controls.Add(Me.ScanTimeFlagCaption)
        Me.grpMisc.Controls.Add(Me.lblScanTimeFlag)
        Me.grpMisc.Controls.Add(Me.lblPowerOnCount)
        Me.grpMisc.Controls.Add(Me.lblPowerOnHour)
        Me.grpMisc.Controls.Add(Me.lblScanCycleTime)
        Me.grpMisc.Controls.Add(Me.lblDownloadNum)
        Me.grpMisc.Controls.Add(Me.lblControllerFault)
        Me.grpMisc.Controls.Add(Me.lblLCMCtrol)
        Me.grpMisc.Controls.Add(Me.PowerOnCountCaption)
        Me.grpMisc.Controls.Add(Me.PowerOnHourCaption)
        Me.grpMisc.Controls.Add(Me.ScanCycleTimeCaption)
        Me.grpMisc.Controls.Add(Me.DownloadNumberCaption)
        Me.grpMisc.Controls.Add(Me.ControllerFaultCaption)
        Me.grpMisc.Controls.Add(Me.LcmControlCaption)
        Me.grpMisc.Location = New System.Drawing.Point(30, 116)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Size = New System.Drawing.Size(346, 243)
        Me.grpMisc.TabIndex = 61
        Me.grpMisc.TabStop = False
        Me.grpMisc.Text = " Miscellaneous "
        '
        'ScanTimeFlagCaption
        '
        Me.ScanTimeFlagCaption.Location = New System.Drawing.Point(29, 88)
        Me.ScanTimeFlagCaption.Name = "lblSTF"
        Me.ScanTimeFlagCaption.Size = New System.Drawing.Size(179, 15)
        Me.ScanTimeFlagCaption.TabIndex = 73
        Me.ScanTimeFlagCaption.Text = "Scan Time Flag"
        Me.ScanTimeFlagCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'PowerOnCountCaption
        '
        Me.PowerOnCountCaption.Location = New System.Drawing.Point(29, 172)
        Me.PowerOnCountCaption.Name = "lblPOC"
        Me.PowerOnCountCaption.Size = New System.Drawing.Size(179, 15)
        Me.PowerOnCountCaption.TabIndex = 71
        Me.PowerOnCountCaption.Text = "Power On Count"
        Me.PowerOnCountCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PowerOnHourCaption
        '
        Me.PowerOnHourCaption.Location = New System.Drawing.Point(29, 144)
        Me.PowerOnHourCaption.Name = "lblPOH"
        Me.PowerOnHourCaption.Size = New System.Drawing.Size(179, 15)
        Me.PowerOnHourCaption.TabIndex = 69
        Me.PowerOnHourCaption.Text = "Power On Hours (hr)"
        Me.PowerOnHourCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScanCycleTimeCaption
        '
        Me.ScanCycleTimeCaption.Location = New System.Drawing.Point(29, 116)
        Me.ScanCycleTimeCaption.Name = "lblSCT"
        Me.ScanCycleTimeCaption.Size = New System.Drawing.Size(179, 15)
        Me.ScanCycleTimeCaption.TabIndex = 67
        Me.ScanCycleTimeCaption.Text = "Scan Cycle Time (ms)"
        Me.ScanCycleTimeCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DownloadNumberCaption
        '
        Me.DownloadNumberCaption.Location = New System.Drawing.Point(29, 200)
        Me.DownloadNumberCaption.Name = "lblDNT"
        Me.DownloadNumberCaption.Size = New System.Drawing.Size(179, 15)
        Me.DownloadNumberCaption.TabIndex = 65
        Me.DownloadNumberCaption.Text = "Downloading Number of Times"
        Me.DownloadNumberCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ControllerFaultCaption
        '
        Me.ControllerFaultCaption.Location = New System.Drawing.Point(29, 60)
        Me.ControllerFaultCaption.Name = "lblCFS"
        Me.ControllerFaultCaption.Size = New System.Drawing.Size(179, 15)
        Me.ControllerFaultCaption.TabIndex = 63
        Me.ControllerFaultCaption.Text = "Controller Fault Status"
        Me.ControllerFaultCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LcmControlCaption
        '
        Me.LcmControlCaption.Location = New System.Drawing.Point(29, 32)
        Me.LcmControlCaption.Name = "lblLCM"
        Me.LcmControlCaption.Size = New System.Drawing.Size(179, 15)
        Me.LcmControlCaption.TabIndex = 61
        Me.LcmControlCaption.Text = "LCM Control Register"
        Me.LcmControlCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpSysStatus
        '
        Me.grpSysStatus.Controls.Add(Me.lblSysStatus2)
        Me.grpSysStatus.Controls.Add(Me.lblSysStatus1)
        Me.grpSysStatus.Controls.Add(Me.lblStatus2)
        Me.grpSysStatus.Controls.Add(Me.lblStatus1)
        Me.grpSysStatus.Location = New System.Drawing.Point(395, 30)
        Me.grpSysStatus.Name = "grpSysStatus"
        Me.grpSysStatus.Size = New System.Drawing.Size(217, 75)
        Me.grpSysStatus.TabIndex = 15
        Me.grpSysStatus.TabStop = False
        Me.grpSysStatus.Text = " System Status "
        '
        'lblSysStatus2
        '
        Me.lblSysStatus2.AutoSize = True
        Me.lblSysStatus2.Location = New System.Drawing.Point(56, 45)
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
        Me.lblStatus1.Location = New System.Drawing.Point(73, 21)
        Me.lblStatus1.Name = "lblStatus1"
        Me.lblStatus1.Size = New System.Drawing.Size(90, 16)
        Me.lblStatus1.TabIndex = 7
        Me.lblStatus1.Text = "0"
        Me.lblStatus1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabEthernet
        '
        Me.TabEthernet.BackColor = System.Drawing.SystemColors.Control
        Me.TabEthernet.Controls.Add(Me.lblms2)
        Me.TabEthernet.Controls.Add(Me.lblms3)
        Me.TabEthernet.Controls.Add(Me.lblms1)
        Me.TabEthernet.Controls.Add(Me.lblDelayPolls)
        Me.TabEthernet.Controls.Add(Me.lblConnectTimeout)
        Me.TabEthernet.Controls.Add(Me.grpRemoteIP)
        Me.TabEthernet.Controls.Add(Me.lblTitle50)
        Me.TabEthernet.Controls.Add(Me.lblTitle43)
        Me.TabEthernet.Controls.Add(Me.lblResponseTimeout)
        Me.TabEthernet.Controls.Add(Me.lblTitle42)
        Me.TabEthernet.Controls.Add(Me.lblTitle41)
        Me.TabEthernet.Controls.Add(Me.lblLocalPort)
        Me.TabEthernet.Controls.Add(Me.lblTitle38)
        Me.TabEthernet.Controls.Add(Me.lblGateway)
        Me.TabEthernet.Controls.Add(Me.lblTitle37)
        Me.TabEthernet.Controls.Add(Me.lblSubnetMask)
        Me.TabEthernet.Controls.Add(Me.lblTitle36)
        Me.TabEthernet.Controls.Add(Me.lblLIPAddress)
        Me.TabEthernet.Controls.Add(Me.lblTitle35)
        Me.TabEthernet.Controls.Add(Me.lblSelect)
        Me.TabEthernet.Controls.Add(Me.lblTitle34)
        Me.TabEthernet.Controls.Add(Me.lblProtocol)
        Me.TabEthernet.Controls.Add(Me.lblTitle33)
        Me.TabEthernet.Controls.Add(Me.lblNetID)
        Me.TabEthernet.Controls.Add(Me.lblTitle32)
        Me.TabEthernet.Controls.Add(Me.lblEthernetMode)
        Me.TabEthernet.Controls.Add(Me.lblTitle31)
        Me.TabEthernet.Location = New System.Drawing.Point(4, 24)
        Me.TabEthernet.Name = "TabEthernet"
        Me.TabEthernet.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEthernet.Size = New System.Drawing.Size(1152, 495)
        Me.TabEthernet.TabIndex = 7
        Me.TabEthernet.Text = " Ethernet "
        '
        'lblms2
        '
        Me.lblms2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblms2.Location = New System.Drawing.Point(995, 272)
        Me.lblms2.Name = "lblms2"
        Me.lblms2.Size = New System.Drawing.Size(30, 15)
        Me.lblms2.TabIndex = 183
        Me.lblms2.Text = "ms"
        Me.lblms2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblms3
        '
        Me.lblms3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblms3.Location = New System.Drawing.Point(729, 299)
        Me.lblms3.Name = "lblms3"
        Me.lblms3.Size = New System.Drawing.Size(30, 15)
        Me.lblms3.TabIndex = 182
        Me.lblms3.Text = "ms"
        Me.lblms3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblms1
        '
        Me.lblms1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblms1.Location = New System.Drawing.Point(729, 272)
        Me.lblms1.Name = "lblms1"
        Me.lblms1.Size = New System.Drawing.Size(30, 15)
        Me.lblms1.TabIndex = 181
        Me.lblms1.Text = "ms"
        Me.lblms1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDelayPolls
        '
        Me.lblDelayPolls.BackColor = System.Drawing.Color.White
        Me.lblDelayPolls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDelayPolls.ForeColor = System.Drawing.Color.Blue
        Me.lblDelayPolls.Location = New System.Drawing.Point(607, 299)
        Me.lblDelayPolls.Name = "lblDelayPolls"
        Me.lblDelayPolls.Size = New System.Drawing.Size(80, 16)
        Me.lblDelayPolls.TabIndex = 175
        Me.lblDelayPolls.Text = "0"
        Me.lblDelayPolls.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblConnectTimeout
        '
        Me.lblConnectTimeout.BackColor = System.Drawing.Color.White
        Me.lblConnectTimeout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblConnectTimeout.ForeColor = System.Drawing.Color.Blue
        Me.lblConnectTimeout.Location = New System.Drawing.Point(607, 271)
        Me.lblConnectTimeout.Name = "lblConnectTimeout"
        Me.lblConnectTimeout.Size = New System.Drawing.Size(80, 16)
        Me.lblConnectTimeout.TabIndex = 171
        Me.lblConnectTimeout.Text = "0"
        Me.lblConnectTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpRemoteIP
        '
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort7)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress7)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField7Label)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort6)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress6)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField6Label)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort5)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress5)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField5Label)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort4)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress4)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField4Label)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort3)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress3)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField3Label)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort2)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress2)
        Me.grpRemoteIP.Controls.Add(Me.lblIP2)
        Me.grpRemoteIP.Controls.Add(Me.lblTitlePort)
        Me.grpRemoteIP.Controls.Add(Me.lblRemotePort1)
        Me.grpRemoteIP.Controls.Add(Me.lblTitleIP)
        Me.grpRemoteIP.Controls.Add(Me.lblRIPAddress1)
        Me.grpRemoteIP.Controls.Add(Me.RemoteIPField1Label)
        Me.grpRemoteIP.Location = New System.Drawing.Point(496, 61)
        Me.grpRemoteIP.Name = "grpRemoteIP"
        Me.grpRemoteIP.Size = New System.Drawing.Size(506, 188)
        Me.grpRemoteIP.TabIndex = 180
        Me.grpRemoteIP.TabStop = False
        Me.grpRemoteIP.Text = " Remote IPs Settings "
        '
        'lblRemotePort7
        '
        Me.lblRemotePort7.BackColor = System.Drawing.Color.White
        Me.lblRemotePort7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort7.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort7.Location = New System.Drawing.Point(266, 147)
        Me.lblRemotePort7.Name = "lblRemotePort7"
        Me.lblRemotePort7.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort7.TabIndex = 199
        Me.lblRemotePort7.Text = "0"
        Me.lblRemotePort7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress7
        '
        Me.lblRIPAddress7.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress7.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress7.Location = New System.Drawing.Point(111, 147)
        Me.lblRIPAddress7.Name = "lblRIPAddress7"
        Me.lblRIPAddress7.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress7.TabIndex = 197
        Me.lblRIPAddress7.Text = "0"
        Me.lblRIPAddress7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField7Label
        '
        Me.RemoteIPField7Label.Location = New System.Drawing.Point(60, 147)
        Me.RemoteIPField7Label.Name = "lblIP7"
        Me.RemoteIPField7Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField7Label.TabIndex = 198
        Me.RemoteIPField7Label.Text = "IP7"
        Me.RemoteIPField7Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemotePort6
        '
        Me.lblRemotePort6.BackColor = System.Drawing.Color.White
        Me.lblRemotePort6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort6.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort6.Location = New System.Drawing.Point(266, 128)
        Me.lblRemotePort6.Name = "lblRemotePort6"
        Me.lblRemotePort6.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort6.TabIndex = 196
        Me.lblRemotePort6.Text = "0"
        Me.lblRemotePort6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress6
        '
        Me.lblRIPAddress6.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress6.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress6.Location = New System.Drawing.Point(111, 128)
        Me.lblRIPAddress6.Name = "lblRIPAddress6"
        Me.lblRIPAddress6.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress6.TabIndex = 194
        Me.lblRIPAddress6.Text = "0"
        Me.lblRIPAddress6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField6Label
        '
        Me.RemoteIPField6Label.Location = New System.Drawing.Point(60, 128)
        Me.RemoteIPField6Label.Name = "lblIP6"
        Me.RemoteIPField6Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField6Label.TabIndex = 195
        Me.RemoteIPField6Label.Text = "IP6"
        Me.RemoteIPField6Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemotePort5
        '
        Me.lblRemotePort5.BackColor = System.Drawing.Color.White
        Me.lblRemotePort5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort5.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort5.Location = New System.Drawing.Point(266, 109)
        Me.lblRemotePort5.Name = "lblRemotePort5"
        Me.lblRemotePort5.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort5.TabIndex = 193
        Me.lblRemotePort5.Text = "0"
        Me.lblRemotePort5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress5
        '
        Me.lblRIPAddress5.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress5.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress5.Location = New System.Drawing.Point(111, 109)
        Me.lblRIPAddress5.Name = "lblRIPAddress5"
        Me.lblRIPAddress5.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress5.TabIndex = 191
        Me.lblRIPAddress5.Text = "0"
        Me.lblRIPAddress5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField5Label
        '
        Me.RemoteIPField5Label.Location = New System.Drawing.Point(60, 109)
        Me.RemoteIPField5Label.Name = "lblIP5"
        Me.RemoteIPField5Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField5Label.TabIndex = 192
        Me.RemoteIPField5Label.Text = "IP5"
        Me.RemoteIPField5Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemotePort4
        '
        Me.lblRemotePort4.BackColor = System.Drawing.Color.White
        Me.lblRemotePort4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort4.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort4.Location = New System.Drawing.Point(266, 90)
        Me.lblRemotePort4.Name = "lblRemotePort4"
        Me.lblRemotePort4.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort4.TabIndex = 190
        Me.lblRemotePort4.Text = "0"
        Me.lblRemotePort4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress4
        '
        Me.lblRIPAddress4.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress4.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress4.Location = New System.Drawing.Point(111, 90)
        Me.lblRIPAddress4.Name = "lblRIPAddress4"
        Me.lblRIPAddress4.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress4.TabIndex = 188
        Me.lblRIPAddress4.Text = "0"
        Me.lblRIPAddress4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField4Label
        '
        Me.RemoteIPField4Label.Location = New System.Drawing.Point(60, 90)
        Me.RemoteIPField4Label.Name = "lblIP4"
        Me.RemoteIPField4Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField4Label.TabIndex = 189
        Me.RemoteIPField4Label.Text = "IP4"
        Me.RemoteIPField4Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemotePort3
        '
        Me.lblRemotePort3.BackColor = System.Drawing.Color.White
        Me.lblRemotePort3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort3.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort3.Location = New System.Drawing.Point(266, 71)
        Me.lblRemotePort3.Name = "lblRemotePort3"
        Me.lblRemotePort3.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort3.TabIndex = 187
        Me.lblRemotePort3.Text = "0"
        Me.lblRemotePort3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress3
        '
        Me.lblRIPAddress3.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress3.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress3.Location = New System.Drawing.Point(111, 71)
        Me.lblRIPAddress3.Name = "lblRIPAddress3"
        Me.lblRIPAddress3.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress3.TabIndex = 185
        Me.lblRIPAddress3.Text = "0"
        Me.lblRIPAddress3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField3Label
        '
        Me.RemoteIPField3Label.Location = New System.Drawing.Point(60, 71)
        Me.RemoteIPField3Label.Name = "lblIP3"
        Me.RemoteIPField3Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField3Label.TabIndex = 186
        Me.RemoteIPField3Label.Text = "IP3"
        Me.RemoteIPField3Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemotePort2
        '
        Me.lblRemotePort2.BackColor = System.Drawing.Color.White
        Me.lblRemotePort2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort2.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort2.Location = New System.Drawing.Point(266, 52)
        Me.lblRemotePort2.Name = "lblRemotePort2"
        Me.lblRemotePort2.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort2.TabIndex = 184
        Me.lblRemotePort2.Text = "0"
        Me.lblRemotePort2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress2
        '
        Me.lblRIPAddress2.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress2.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress2.Location = New System.Drawing.Point(111, 52)
        Me.lblRIPAddress2.Name = "lblRIPAddress2"
        Me.lblRIPAddress2.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress2.TabIndex = 182
        Me.lblRIPAddress2.Text = "0"
        Me.lblRIPAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIP2
        '
        Me.lblIP2.Location = New System.Drawing.Point(60, 52)
        Me.lblIP2.Name = "lblIP2"
        Me.lblIP2.Size = New System.Drawing.Size(45, 15)
        Me.lblIP2.TabIndex = 183
        Me.lblIP2.Text = "IP2"
        Me.lblIP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitlePort
        '
        Me.lblTitlePort.Location = New System.Drawing.Point(296, 17)
        Me.lblTitlePort.Name = "lblTitlePort"
        Me.lblTitlePort.Size = New System.Drawing.Size(69, 15)
        Me.lblTitlePort.TabIndex = 181
        Me.lblTitlePort.Text = "Port"
        Me.lblTitlePort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRemotePort1
        '
        Me.lblRemotePort1.BackColor = System.Drawing.Color.White
        Me.lblRemotePort1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRemotePort1.ForeColor = System.Drawing.Color.Blue
        Me.lblRemotePort1.Location = New System.Drawing.Point(266, 33)
        Me.lblRemotePort1.Name = "lblRemotePort1"
        Me.lblRemotePort1.Size = New System.Drawing.Size(130, 16)
        Me.lblRemotePort1.TabIndex = 179
        Me.lblRemotePort1.Text = "0"
        Me.lblRemotePort1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitleIP
        '
        Me.lblTitleIP.Location = New System.Drawing.Point(141, 17)
        Me.lblTitleIP.Name = "lblTitleIP"
        Me.lblTitleIP.Size = New System.Drawing.Size(69, 15)
        Me.lblTitleIP.TabIndex = 180
        Me.lblTitleIP.Text = "IP"
        Me.lblTitleIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRIPAddress1
        '
        Me.lblRIPAddress1.BackColor = System.Drawing.Color.White
        Me.lblRIPAddress1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRIPAddress1.ForeColor = System.Drawing.Color.Blue
        Me.lblRIPAddress1.Location = New System.Drawing.Point(111, 33)
        Me.lblRIPAddress1.Name = "lblRIPAddress1"
        Me.lblRIPAddress1.Size = New System.Drawing.Size(130, 16)
        Me.lblRIPAddress1.TabIndex = 171
        Me.lblRIPAddress1.Text = "0"
        Me.lblRIPAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RemoteIPField1Label
        '
        Me.RemoteIPField1Label.Location = New System.Drawing.Point(60, 33)
        Me.RemoteIPField1Label.Name = "lblIP1"
        Me.RemoteIPField1Label.Size = New System.Drawing.Size(45, 15)
        Me.RemoteIPField1Label.TabIndex = 172
        Me.RemoteIPField1Label.Text = "IP1"
        Me.RemoteIPField1Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle50
        '
        Me.lblTitle50.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle50.Location = New System.Drawing.Point(333, 70)
        Me.lblTitle50.Name = "lblTitle50"
        Me.lblTitle50.Size = New System.Drawing.Size(172, 15)
        Me.lblTitle50.TabIndex = 179
        Me.lblTitle50.Text = "(Master ID 0 / Slave ID 1~255)"
        Me.lblTitle50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTitle43
        '
        Me.lblTitle43.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle43.Location = New System.Drawing.Point(513, 299)
        Me.lblTitle43.Name = "lblTitle43"
        Me.lblTitle43.Size = New System.Drawing.Size(130, 15)
        Me.lblTitle43.TabIndex = 176
        Me.lblTitle43.Text = "Delay Between Polls"
        Me.lblTitle43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResponseTimeout
        '
        Me.lblResponseTimeout.BackColor = System.Drawing.Color.White
        Me.lblResponseTimeout.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblResponseTimeout.ForeColor = System.Drawing.Color.Blue
        Me.lblResponseTimeout.Location = New System.Drawing.Point(874, 271)
        Me.lblResponseTimeout.Name = "lblResponseTimeout"
        Me.lblResponseTimeout.Size = New System.Drawing.Size(80, 16)
        Me.lblResponseTimeout.TabIndex = 173
        Me.lblResponseTimeout.Text = "0"
        Me.lblResponseTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle42
        '
        Me.lblTitle42.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle42.Location = New System.Drawing.Point(780, 272)
        Me.lblTitle42.Name = "lblTitle42"
        Me.lblTitle42.Size = New System.Drawing.Size(130, 15)
        Me.lblTitle42.TabIndex = 174
        Me.lblTitle42.Text = "Response Timeout"
        Me.lblTitle42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitle41
        '
        Me.lblTitle41.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle41.Location = New System.Drawing.Point(513, 272)
        Me.lblTitle41.Name = "lblTitle41"
        Me.lblTitle41.Size = New System.Drawing.Size(130, 15)
        Me.lblTitle41.TabIndex = 172
        Me.lblTitle41.Text = "Connection Timeout"
        Me.lblTitle41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLocalPort
        '
        Me.lblLocalPort.BackColor = System.Drawing.Color.White
        Me.lblLocalPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLocalPort.ForeColor = System.Drawing.Color.Blue
        Me.lblLocalPort.Location = New System.Drawing.Point(160, 220)
        Me.lblLocalPort.Name = "lblLocalPort"
        Me.lblLocalPort.Size = New System.Drawing.Size(130, 16)
        Me.lblLocalPort.TabIndex = 167
        Me.lblLocalPort.Text = "0"
        Me.lblLocalPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle38
        '
        Me.lblTitle38.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle38.Location = New System.Drawing.Point(86, 220)
        Me.lblTitle38.Name = "lblTitle38"
        Me.lblTitle38.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle38.TabIndex = 168
        Me.lblTitle38.Text = "Local Port"
        Me.lblTitle38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGateway
        '
        Me.lblGateway.BackColor = System.Drawing.Color.White
        Me.lblGateway.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGateway.ForeColor = System.Drawing.Color.Blue
        Me.lblGateway.Location = New System.Drawing.Point(160, 190)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.Size = New System.Drawing.Size(130, 16)
        Me.lblGateway.TabIndex = 165
        Me.lblGateway.Text = "0"
        Me.lblGateway.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle37
        '
        Me.lblTitle37.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle37.Location = New System.Drawing.Point(86, 190)
        Me.lblTitle37.Name = "lblTitle37"
        Me.lblTitle37.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle37.TabIndex = 166
        Me.lblTitle37.Text = "Getway"
        Me.lblTitle37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.BackColor = System.Drawing.Color.White
        Me.lblSubnetMask.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSubnetMask.ForeColor = System.Drawing.Color.Blue
        Me.lblSubnetMask.Location = New System.Drawing.Point(160, 160)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.Size = New System.Drawing.Size(130, 16)
        Me.lblSubnetMask.TabIndex = 163
        Me.lblSubnetMask.Text = "0"
        Me.lblSubnetMask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle36
        '
        Me.lblTitle36.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle36.Location = New System.Drawing.Point(86, 160)
        Me.lblTitle36.Name = "lblTitle36"
        Me.lblTitle36.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle36.TabIndex = 164
        Me.lblTitle36.Text = "Subnet Mask"
        Me.lblTitle36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLIPAddress
        '
        Me.lblLIPAddress.BackColor = System.Drawing.Color.White
        Me.lblLIPAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLIPAddress.ForeColor = System.Drawing.Color.Blue
        Me.lblLIPAddress.Location = New System.Drawing.Point(160, 130)
        Me.lblLIPAddress.Name = "lblLIPAddress"
        Me.lblLIPAddress.Size = New System.Drawing.Size(130, 16)
        Me.lblLIPAddress.TabIndex = 161
        Me.lblLIPAddress.Text = "0"
        Me.lblLIPAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle35
        '
        Me.lblTitle35.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle35.Location = New System.Drawing.Point(86, 130)
        Me.lblTitle35.Name = "lblTitle35"
        Me.lblTitle35.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle35.TabIndex = 162
        Me.lblTitle35.Text = "Local IP Address"
        Me.lblTitle35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSelect
        '
        Me.lblSelect.BackColor = System.Drawing.Color.White
        Me.lblSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSelect.ForeColor = System.Drawing.Color.Blue
        Me.lblSelect.Location = New System.Drawing.Point(184, 335)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(130, 16)
        Me.lblSelect.TabIndex = 159
        Me.lblSelect.Text = "0"
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSelect.Visible = False
        '
        'lblTitle34
        '
        Me.lblTitle34.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle34.Location = New System.Drawing.Point(110, 335)
        Me.lblTitle34.Name = "lblTitle34"
        Me.lblTitle34.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle34.TabIndex = 160
        Me.lblTitle34.Text = "DHCP/IP Select"
        Me.lblTitle34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitle34.Visible = False
        '
        'lblProtocol
        '
        Me.lblProtocol.BackColor = System.Drawing.Color.White
        Me.lblProtocol.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblProtocol.ForeColor = System.Drawing.Color.Blue
        Me.lblProtocol.Location = New System.Drawing.Point(160, 100)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(130, 16)
        Me.lblProtocol.TabIndex = 157
        Me.lblProtocol.Text = "0"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle33
        '
        Me.lblTitle33.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle33.Location = New System.Drawing.Point(86, 100)
        Me.lblTitle33.Name = "lblTitle33"
        Me.lblTitle33.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle33.TabIndex = 158
        Me.lblTitle33.Text = "Protocol"
        Me.lblTitle33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNetID
        '
        Me.lblNetID.BackColor = System.Drawing.Color.White
        Me.lblNetID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNetID.ForeColor = System.Drawing.Color.Blue
        Me.lblNetID.Location = New System.Drawing.Point(160, 70)
        Me.lblNetID.Name = "lblNetID"
        Me.lblNetID.Size = New System.Drawing.Size(130, 16)
        Me.lblNetID.TabIndex = 155
        Me.lblNetID.Text = "0"
        Me.lblNetID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle32
        '
        Me.lblTitle32.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle32.Location = New System.Drawing.Point(86, 70)
        Me.lblTitle32.Name = "lblTitle32"
        Me.lblTitle32.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle32.TabIndex = 156
        Me.lblTitle32.Text = "Device ID"
        Me.lblTitle32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEthernetMode
        '
        Me.lblEthernetMode.BackColor = System.Drawing.Color.White
        Me.lblEthernetMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEthernetMode.ForeColor = System.Drawing.Color.Blue
        Me.lblEthernetMode.Location = New System.Drawing.Point(184, 308)
        Me.lblEthernetMode.Name = "lblEthernetMode"
        Me.lblEthernetMode.Size = New System.Drawing.Size(130, 16)
        Me.lblEthernetMode.TabIndex = 153
        Me.lblEthernetMode.Text = "0"
        Me.lblEthernetMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblEthernetMode.Visible = False
        '
        'lblTitle31
        '
        Me.lblTitle31.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle31.Location = New System.Drawing.Point(110, 308)
        Me.lblTitle31.Name = "lblTitle31"
        Me.lblTitle31.Size = New System.Drawing.Size(110, 15)
        Me.lblTitle31.TabIndex = 154
        Me.lblTitle31.Text = "Mode"
        Me.lblTitle31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitle31.Visible = False
        '
        'TabTagName
        '
        Me.TabTagName.BackColor = System.Drawing.SystemColors.Control
        Me.TabTagName.Controls.Add(Me.SSTabTagName)
        Me.TabTagName.Location = New System.Drawing.Point(4, 24)
        Me.TabTagName.Name = "TabTagName"
        Me.TabTagName.Size = New System.Drawing.Size(1152, 495)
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
        Me.SubID.Location = New System.Drawing.Point(484, 25)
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
        Me.lblSubID.Location = New System.Drawing.Point(402, 28)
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
        Me.GridCategorySub.Size = New System.Drawing.Size(388, 136)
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
    End Sub

End Class
