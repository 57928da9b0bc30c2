Partial Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DatabaseForm2))
        Me.Status2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Status2.ForeColor = System.Drawing.Color.Blue
        Me.Status2.Name = "Status2"
        Me.Status2.Size = New System.Drawing.Size(517, 23)
        Me.Status2.Spring = True
        Me.Status2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'SSTabMain
        '
        Me.SSTabMain.Controls.Add(Me.TabController)
        Me.SSTabMain.Controls.Add(Me.TabDatabase)
        Me.SSTabMain.Controls.Add(Me.TabHistTrend)
        Me.SSTabMain.Controls.Add(Me.TabRTTrend)
        Me.SSTabMain.Location = New System.Drawing.Point(7, 7)
        Me.SSTabMain.Name = "SSTabMain"
        Me.SSTabMain.SelectedIndex = 0
        Me.SSTabMain.Size = New System.Drawing.Size(1205, 644)
        Me.SSTabMain.TabIndex = 90
        '
        'TabController
        '
        Me.TabController.BackColor = System.Drawing.Color.LightGray
        Me.TabController.Controls.Add(Me.SSTabController)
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
        Me.SSTabController.Controls.Add(Me.TabWiFi)
        Me.SSTabController.Controls.Add(Me.TabTagName)
        Me.SSTabController.Controls.Add(Me.TabDigital)
        Me.SSTabController.Controls.Add(Me.TabAnalog)
        Me.SSTabController.Controls.Add(Me.TabCateAllTags)
        Me.SSTabController.Controls.Add(Me.TabFunBlock)
        Me.SSTabController.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabController.Location = New System.Drawing.Point(6, 6)
        Me.SSTabController.Name = "SSTabController"
        Me.SSTabController.SelectedIndex = 0
        Me.SSTabController.Size = New System.Drawing.Size(1082, 523)
        Me.SSTabController.TabIndex = 13
        '
        'TabSystemInfo
        '
        Me.TabSystemInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabSystemInfo.Controls.Add(Me.grpLastShutdown)
        Me.TabSystemInfo.Controls.Add(Me.grpBasicInfo)
        Me.TabSystemInfo.Controls.Add(Me.grpMisc)
        Me.TabSystemInfo.Controls.Add(Me.grpHistTemp)
        Me.TabSystemInfo.Controls.Add(Me.grpSysStatus)
        Me.TabSystemInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabSystemInfo.Location = New System.Drawing.Point(4, 24)
        Me.TabSystemInfo.Name = "TabSystemInfo"
        Me.TabSystemInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSystemInfo.Size = New System.Drawing.Size(1074, 495)
        Me.TabSystemInfo.TabIndex = 1
        Me.TabSystemInfo.Text = "System Info"
        '
        'grpLastShutdown
        '
        Me.grpLastShutdown.Controls.Add(Me.lblLastShutTime)
        Me.grpLastShutdown.Controls.Add(Me.lblLastShutDate)
        Me.grpLastShutdown.Controls.Add(Me.lblTime)
        Me.grpLastShutdown.Controls.Add(Me.lblDate)
        Me.grpLastShutdown.Location = New System.Drawing.Point(395, 200)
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
        'grpBasicInfo
        '
        Me.grpBasicInfo.Controls.Add(Me.lblFirmware)
        Me.grpBasicInfo.Controls.Add(Me.lblSerialNumber)
        Me.grpBasicInfo.Controls.Add(Me.lblInterTemp)
        Me.grpBasicInfo.Controls.Add(Me.lblFW)
        Me.grpBasicInfo.Controls.Add(Me.lblSN)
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
        Me.lblFirmware.TabIndex = 0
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
        Me.lblSerialNumber.TabIndex = 1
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
        Me.lblInterTemp.TabIndex = 2
        Me.lblInterTemp.Text = "0 °C"
        Me.lblInterTemp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFW
        '
        Me.lblFW.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblFW.Location = New System.Drawing.Point(16, 21)
        Me.lblFW.Name = "lblFW"
        Me.lblFW.Size = New System.Drawing.Size(87, 15)
        Me.lblFW.TabIndex = 69
        Me.lblFW.Text = "Firmware"
        Me.lblFW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSN
        '
        Me.lblSN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSN.Location = New System.Drawing.Point(16, 45)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(87, 15)
        Me.lblSN.TabIndex = 67
        Me.lblSN.Text = "Serial Number"
        Me.lblSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.grpMisc.Controls.Add(Me.lblSTF)
        Me.grpMisc.Controls.Add(Me.lblScanTimeFlag)
        Me.grpMisc.Controls.Add(Me.lblPowerOnCount)
        Me.grpMisc.Controls.Add(Me.lblPowerOnHour)
        Me.grpMisc.Controls.Add(Me.lblScanCycleTime)
        Me.grpMisc.Controls.Add(Me.lblDownloadNum)
        Me.grpMisc.Controls.Add(Me.lblControllerFault)
        Me.grpMisc.Controls.Add(Me.lblLCMCtrol)
        Me.grpMisc.Controls.Add(Me.lblPOC)
        Me.grpMisc.Controls.Add(Me.lblPOH)
        Me.grpMisc.Controls.Add(Me.lblSCT)
        Me.grpMisc.Controls.Add(Me.lblDNT)
        Me.grpMisc.Controls.Add(Me.lblCFS)
        Me.grpMisc.Controls.Add(Me.lblLCM)
        Me.grpMisc.Location = New System.Drawing.Point(30, 140)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Size = New System.Drawing.Size(344, 243)
        Me.grpMisc.TabIndex = 61
        Me.grpMisc.TabStop = False
        Me.grpMisc.Text = " Miscellaneous "
        '
        'lblSTF
        '
        Me.lblSTF.Location = New System.Drawing.Point(29, 88)
        Me.lblSTF.Name = "lblSTF"
        Me.lblSTF.Size = New System.Drawing.Size(179, 15)
        Me.lblSTF.TabIndex = 73
        Me.lblSTF.Text = "Scan Time Flag"
        Me.lblSTF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'lblPOC
        '
        Me.lblPOC.Location = New System.Drawing.Point(29, 172)
        Me.lblPOC.Name = "lblPOC"
        Me.lblPOC.Size = New System.Drawing.Size(179, 15)
        Me.lblPOC.TabIndex = 71
        Me.lblPOC.Text = "Power On Count"
        Me.lblPOC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPOH
        '
        Me.lblPOH.Location = New System.Drawing.Point(29, 144)
        Me.lblPOH.Name = "lblPOH"
        Me.lblPOH.Size = New System.Drawing.Size(179, 15)
        Me.lblPOH.TabIndex = 69
        Me.lblPOH.Text = "Power On Hours (hr)"
        Me.lblPOH.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSCT
        '
        Me.lblSCT.Location = New System.Drawing.Point(29, 116)
        Me.lblSCT.Name = "lblSCT"
        Me.lblSCT.Size = New System.Drawing.Size(179, 15)
        Me.lblSCT.TabIndex = 67
        Me.lblSCT.Text = "Scan Cycle Time (ms)"
        Me.lblSCT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDNT
        '
        Me.lblDNT.Location = New System.Drawing.Point(29, 200)
        Me.lblDNT.Name = "lblDNT"
        Me.lblDNT.Size = New System.Drawing.Size(179, 15)
        Me.lblDNT.TabIndex = 65
        Me.lblDNT.Text = "Downloading Number of Times"
        Me.lblDNT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCFS
        '
        Me.lblCFS.Location = New System.Drawing.Point(29, 60)
        Me.lblCFS.Name = "lblCFS"
        Me.lblCFS.Size = New System.Drawing.Size(179, 15)
        Me.lblCFS.TabIndex = 63
        Me.lblCFS.Text = "Controller Fault Status"
        Me.lblCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLCM
        '
        Me.lblLCM.Location = New System.Drawing.Point(29, 32)
        Me.lblLCM.Name = "lblLCM"
        Me.lblLCM.Size = New System.Drawing.Size(179, 15)
        Me.lblLCM.TabIndex = 61
        Me.lblLCM.Text = "LCM Control Register"
        Me.lblLCM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpHistTemp
        '
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMax)
        Me.grpHistTemp.Controls.Add(Me.lblHisTempMin)
        Me.grpHistTemp.Controls.Add(Me.lblHistMaxTemp)
        Me.grpHistTemp.Controls.Add(Me.lblHistMinTemp)
        Me.grpHistTemp.Location = New System.Drawing.Point(395, 115)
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
        Me.grpSysStatus.Location = New System.Drawing.Point(395, 30)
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
        'TabWiFi
        '
        Me.TabWiFi.BackColor = System.Drawing.SystemColors.Control
        Me.TabWiFi.Controls.Add(Me.lblRPort)
        Me.TabWiFi.Controls.Add(Me.lblTitle10)
        Me.TabWiFi.Controls.Add(Me.lblMAC)
        Me.TabWiFi.Controls.Add(Me.lblTitle14)
        Me.TabWiFi.Controls.Add(Me.lblPower)
        Me.TabWiFi.Controls.Add(Me.lblTitle13)
        Me.TabWiFi.Controls.Add(Me.lblHide)
        Me.TabWiFi.Controls.Add(Me.lblTitle12)
        Me.TabWiFi.Controls.Add(Me.lblDHCP)
        Me.TabWiFi.Controls.Add(Me.lblTitle11)
        Me.TabWiFi.Controls.Add(Me.lblLPort)
        Me.TabWiFi.Controls.Add(Me.lblTitle9)
        Me.TabWiFi.Controls.Add(Me.lblID)
        Me.TabWiFi.Controls.Add(Me.lblTitle8)
        Me.TabWiFi.Controls.Add(Me.lblMask)
        Me.TabWiFi.Controls.Add(Me.lblTitle7)
        Me.TabWiFi.Controls.Add(Me.lblIP)
        Me.TabWiFi.Controls.Add(Me.lblTitle6)
        Me.TabWiFi.Controls.Add(Me.lblChannel)
        Me.TabWiFi.Controls.Add(Me.lblTitle5)
        Me.TabWiFi.Controls.Add(Me.lblPassword)
        Me.TabWiFi.Controls.Add(Me.lblTitle4)
        Me.TabWiFi.Controls.Add(Me.lblSSID)
        Me.TabWiFi.Controls.Add(Me.lblTitle3)
        Me.TabWiFi.Controls.Add(Me.lblEncryption)
        Me.TabWiFi.Controls.Add(Me.lblTitle2)
        Me.TabWiFi.Controls.Add(Me.lblMode)
        Me.TabWiFi.Controls.Add(Me.lblTitle1)
        Me.TabWiFi.Location = New System.Drawing.Point(4, 24)
        Me.TabWiFi.Name = "TabWiFi"
        Me.TabWiFi.Size = New System.Drawing.Size(1074, 495)
        Me.TabWiFi.TabIndex = 6
        Me.TabWiFi.Text = " Wi-Fi "
        '
        'lblRPort
        '
        Me.lblRPort.BackColor = System.Drawing.Color.White
        Me.lblRPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRPort.ForeColor = System.Drawing.Color.Blue
        Me.lblRPort.Location = New System.Drawing.Point(560, 130)
        Me.lblRPort.Name = "lblRPort"
        Me.lblRPort.Size = New System.Drawing.Size(100, 16)
        Me.lblRPort.TabIndex = 96
        Me.lblRPort.Text = "0"
        Me.lblRPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle10
        '
        Me.lblTitle10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle10.Location = New System.Drawing.Point(470, 130)
        Me.lblTitle10.Name = "lblTitle10"
        Me.lblTitle10.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle10.TabIndex = 97
        Me.lblTitle10.Text = "Remote Port"
        Me.lblTitle10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMAC
        '
        Me.lblMAC.BackColor = System.Drawing.Color.White
        Me.lblMAC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMAC.ForeColor = System.Drawing.Color.Blue
        Me.lblMAC.Location = New System.Drawing.Point(560, 221)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(100, 16)
        Me.lblMAC.TabIndex = 94
        Me.lblMAC.Text = "0"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle14
        '
        Me.lblTitle14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle14.Location = New System.Drawing.Point(470, 220)
        Me.lblTitle14.Name = "lblTitle14"
        Me.lblTitle14.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle14.TabIndex = 95
        Me.lblTitle14.Text = "MAC Address"
        Me.lblTitle14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPower
        '
        Me.lblPower.BackColor = System.Drawing.Color.White
        Me.lblPower.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPower.ForeColor = System.Drawing.Color.Blue
        Me.lblPower.Location = New System.Drawing.Point(560, 190)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(100, 16)
        Me.lblPower.TabIndex = 92
        Me.lblPower.Text = "0"
        Me.lblPower.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle13
        '
        Me.lblTitle13.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle13.Location = New System.Drawing.Point(470, 190)
        Me.lblTitle13.Name = "lblTitle13"
        Me.lblTitle13.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle13.TabIndex = 93
        Me.lblTitle13.Text = "Tx Power"
        Me.lblTitle13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHide
        '
        Me.lblHide.BackColor = System.Drawing.Color.White
        Me.lblHide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHide.ForeColor = System.Drawing.Color.Blue
        Me.lblHide.Location = New System.Drawing.Point(560, 328)
        Me.lblHide.Name = "lblHide"
        Me.lblHide.Size = New System.Drawing.Size(100, 16)
        Me.lblHide.TabIndex = 90
        Me.lblHide.Text = "0"
        Me.lblHide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblHide.Visible = False
        '
        'lblTitle12
        '
        Me.lblTitle12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle12.Location = New System.Drawing.Point(470, 328)
        Me.lblTitle12.Name = "lblTitle12"
        Me.lblTitle12.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle12.TabIndex = 91
        Me.lblTitle12.Text = "SSID Hide"
        Me.lblTitle12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTitle12.Visible = False
        '
        'lblDHCP
        '
        Me.lblDHCP.BackColor = System.Drawing.Color.White
        Me.lblDHCP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDHCP.ForeColor = System.Drawing.Color.Blue
        Me.lblDHCP.Location = New System.Drawing.Point(560, 160)
        Me.lblDHCP.Name = "lblDHCP"
        Me.lblDHCP.Size = New System.Drawing.Size(100, 16)
        Me.lblDHCP.TabIndex = 88
        Me.lblDHCP.Text = "0"
        Me.lblDHCP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle11
        '
        Me.lblTitle11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle11.Location = New System.Drawing.Point(470, 160)
        Me.lblTitle11.Name = "lblTitle11"
        Me.lblTitle11.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle11.TabIndex = 89
        Me.lblTitle11.Text = "DHCP"
        Me.lblTitle11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLPort
        '
        Me.lblLPort.BackColor = System.Drawing.Color.White
        Me.lblLPort.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLPort.ForeColor = System.Drawing.Color.Blue
        Me.lblLPort.Location = New System.Drawing.Point(560, 100)
        Me.lblLPort.Name = "lblLPort"
        Me.lblLPort.Size = New System.Drawing.Size(100, 16)
        Me.lblLPort.TabIndex = 86
        Me.lblLPort.Text = "0"
        Me.lblLPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle9
        '
        Me.lblTitle9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle9.Location = New System.Drawing.Point(470, 100)
        Me.lblTitle9.Name = "lblTitle9"
        Me.lblTitle9.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle9.TabIndex = 87
        Me.lblTitle9.Text = "Local Port"
        Me.lblTitle9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.White
        Me.lblID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblID.ForeColor = System.Drawing.Color.Blue
        Me.lblID.Location = New System.Drawing.Point(560, 70)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(100, 16)
        Me.lblID.TabIndex = 84
        Me.lblID.Text = "0"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle8
        '
        Me.lblTitle8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle8.Location = New System.Drawing.Point(470, 70)
        Me.lblTitle8.Name = "lblTitle8"
        Me.lblTitle8.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle8.TabIndex = 85
        Me.lblTitle8.Text = "Device ID"
        Me.lblTitle8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMask
        '
        Me.lblMask.BackColor = System.Drawing.Color.White
        Me.lblMask.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMask.ForeColor = System.Drawing.Color.Blue
        Me.lblMask.Location = New System.Drawing.Point(160, 250)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.Size = New System.Drawing.Size(100, 16)
        Me.lblMask.TabIndex = 82
        Me.lblMask.Text = "0"
        Me.lblMask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle7
        '
        Me.lblTitle7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle7.Location = New System.Drawing.Point(70, 250)
        Me.lblTitle7.Name = "lblTitle7"
        Me.lblTitle7.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle7.TabIndex = 83
        Me.lblTitle7.Text = "Mask"
        Me.lblTitle7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.White
        Me.lblIP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIP.ForeColor = System.Drawing.Color.Blue
        Me.lblIP.Location = New System.Drawing.Point(160, 220)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(100, 16)
        Me.lblIP.TabIndex = 80
        Me.lblIP.Text = "0"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle6
        '
        Me.lblTitle6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle6.Location = New System.Drawing.Point(70, 220)
        Me.lblTitle6.Name = "lblTitle6"
        Me.lblTitle6.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle6.TabIndex = 81
        Me.lblTitle6.Text = "IP"
        Me.lblTitle6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblChannel
        '
        Me.lblChannel.BackColor = System.Drawing.Color.White
        Me.lblChannel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChannel.ForeColor = System.Drawing.Color.Blue
        Me.lblChannel.Location = New System.Drawing.Point(160, 190)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.Size = New System.Drawing.Size(100, 16)
        Me.lblChannel.TabIndex = 78
        Me.lblChannel.Text = "0"
        Me.lblChannel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle5
        '
        Me.lblTitle5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle5.Location = New System.Drawing.Point(70, 190)
        Me.lblTitle5.Name = "lblTitle5"
        Me.lblTitle5.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle5.TabIndex = 79
        Me.lblTitle5.Text = "Channel"
        Me.lblTitle5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.Color.White
        Me.lblPassword.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassword.ForeColor = System.Drawing.Color.Blue
        Me.lblPassword.Location = New System.Drawing.Point(160, 160)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(200, 16)
        Me.lblPassword.TabIndex = 76
        Me.lblPassword.Text = "0"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle4
        '
        Me.lblTitle4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle4.Location = New System.Drawing.Point(70, 160)
        Me.lblTitle4.Name = "lblTitle4"
        Me.lblTitle4.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle4.TabIndex = 77
        Me.lblTitle4.Text = "Password"
        Me.lblTitle4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSID
        '
        Me.lblSSID.BackColor = System.Drawing.Color.White
        Me.lblSSID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSSID.ForeColor = System.Drawing.Color.Blue
        Me.lblSSID.Location = New System.Drawing.Point(160, 130)
        Me.lblSSID.Name = "lblSSID"
        Me.lblSSID.Size = New System.Drawing.Size(200, 16)
        Me.lblSSID.TabIndex = 74
        Me.lblSSID.Text = "0"
        Me.lblSSID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle3
        '
        Me.lblTitle3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle3.Location = New System.Drawing.Point(70, 130)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle3.TabIndex = 75
        Me.lblTitle3.Text = "SSID"
        Me.lblTitle3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEncryption
        '
        Me.lblEncryption.BackColor = System.Drawing.Color.White
        Me.lblEncryption.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEncryption.ForeColor = System.Drawing.Color.Blue
        Me.lblEncryption.Location = New System.Drawing.Point(160, 100)
        Me.lblEncryption.Name = "lblEncryption"
        Me.lblEncryption.Size = New System.Drawing.Size(100, 16)
        Me.lblEncryption.TabIndex = 72
        Me.lblEncryption.Text = "0"
        Me.lblEncryption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2
        '
        Me.lblTitle2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle2.Location = New System.Drawing.Point(70, 100)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle2.TabIndex = 73
        Me.lblTitle2.Text = "Encryption"
        Me.lblTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.White
        Me.lblMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMode.ForeColor = System.Drawing.Color.Blue
        Me.lblMode.Location = New System.Drawing.Point(160, 70)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(100, 16)
        Me.lblMode.TabIndex = 70
        Me.lblMode.Text = "0"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle1
        '
        Me.lblTitle1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTitle1.Location = New System.Drawing.Point(70, 70)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(87, 15)
        Me.lblTitle1.TabIndex = 71
        Me.lblTitle1.Text = "Device Mode"
        Me.lblTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabTagName
        '
        Me.TabTagName.BackColor = System.Drawing.SystemColors.Control
        Me.TabTagName.Controls.Add(Me.SSTabTagName)
        Me.TabTagName.Location = New System.Drawing.Point(4, 24)
        Me.TabTagName.Name = "TabTagName"
        Me.TabTagName.Size = New System.Drawing.Size(1074, 495)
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
        Me.lblNotes3.Location = New System.Drawing.Point(343, 147)
        Me.lblNotes3.Name = "lblNotes3"
        Me.lblNotes3.Size = New System.Drawing.Size(112, 15)
        Me.lblNotes3.TabIndex = 110
        Me.lblNotes3.Text = "3. Realtime Trends"
        '
        'lblNotes2
        '
        Me.lblNotes2.AutoSize = True
        Me.lblNotes2.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes2.Location = New System.Drawing.Point(343, 128)
        Me.lblNotes2.Name = "lblNotes2"
        Me.lblNotes2.Size = New System.Drawing.Size(114, 15)
        Me.lblNotes2.TabIndex = 109
        Me.lblNotes2.Text = "2. Historical Trends"
        '
        'lblNotes1
        '
        Me.lblNotes1.AutoSize = True
        Me.lblNotes1.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes1.Location = New System.Drawing.Point(343, 109)
        Me.lblNotes1.Name = "lblNotes1"
        Me.lblNotes1.Size = New System.Drawing.Size(117, 15)
        Me.lblNotes1.TabIndex = 108
        Me.lblNotes1.Text = "1. Tag Configuration"
        '
        'lblNotes
        '
        Me.lblNotes.AutoSize = True
        Me.lblNotes.ForeColor = System.Drawing.Color.Brown
        Me.lblNotes.Location = New System.Drawing.Point(343, 90)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(449, 15)
        Me.lblNotes.TabIndex = 107
        Me.lblNotes.Tag = ""
        Me.lblNotes.Text = "Users can import the following settings from an ARControllerYYYYMMDD.mdb file"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(300, 90)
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
        Me.MainID.Location = New System.Drawing.Point(484, 25)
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
        Me.lblMainID.Location = New System.Drawing.Point(418, 28)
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
    End Sub

End Class
