Partial Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ControllerCalibrationForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpARController = New System.Windows.Forms.GroupBox()
        Me.txtStopBit = New System.Windows.Forms.TextBox()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.txtProtocol = New System.Windows.Forms.TextBox()
        Me.txtDataBit = New System.Windows.Forms.TextBox()
        Me.txtParity = New System.Windows.Forms.TextBox()
        Me.txtDec = New System.Windows.Forms.TextBox()
        Me.txtBaudRate = New System.Windows.Forms.TextBox()
        Me.lblFirmware = New System.Windows.Forms.Label()
        Me.txtVer = New System.Windows.Forms.TextBox()
        Me.lblProtocol = New System.Windows.Forms.Label()
        Me.lblDataBit = New System.Windows.Forms.Label()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.lblDec = New System.Windows.Forms.Label()
        Me.lblHex = New System.Windows.Forms.Label()
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SSTabModule = New System.Windows.Forms.TabControl()
        Me.TabController = New System.Windows.Forms.TabPage()
        Me.cmdWiFiSettings = New System.Windows.Forms.Button()
        Me.cmdDBController = New System.Windows.Forms.Button()
        Me.grpRTC = New System.Windows.Forms.GroupBox()
        Me.lblsec = New System.Windows.Forms.Label()
        Me.txtCalibration = New System.Windows.Forms.TextBox()
        Me.lblCalibration = New System.Windows.Forms.Label()
        Me.cmdSyncRTC = New System.Windows.Forms.Button()
        Me.cboMonth = New System.Windows.Forms.ComboBox()
        Me.cboDay = New System.Windows.Forms.ComboBox()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.txtWeekday = New System.Windows.Forms.TextBox()
        Me.cmdUpdateRTC = New System.Windows.Forms.Button()
        Me.cmdRestoreRTC = New System.Windows.Forms.Button()
        Me.cboYear = New System.Windows.Forms.ComboBox()
        Me.lblSemicolon2 = New System.Windows.Forms.Label()
        Me.lblSemicolon1 = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.txtSec = New System.Windows.Forms.TextBox()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.txtHour = New System.Windows.Forms.TextBox()
        Me.lblWeekday = New System.Windows.Forms.Label()
        Me.picModule = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.GridControllerCOM = New System.Windows.Forms.DataGridView()
        Me.ComPortColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimerSearch1188 = New System.Windows.Forms.Timer(Me.components)
        Me.grpARController.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabController.SuspendLayout()
        Me.grpRTC.SuspendLayout()
        Me.picModule.SuspendLayout()
        CType(Me.GridControllerCOM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpARController
        '
        Me.grpARController.Controls.Add(Me.txtStopBit)
        Me.grpARController.Controls.Add(Me.lblStopBit)
        Me.grpARController.Controls.Add(Me.txtProtocol)
        Me.grpARController.Controls.Add(Me.txtDataBit)
        Me.grpARController.Controls.Add(Me.txtParity)
        Me.grpARController.Controls.Add(Me.txtDec)
        Me.grpARController.Controls.Add(Me.txtBaudRate)
        Me.grpARController.Controls.Add(Me.lblFirmware)
        Me.grpARController.Controls.Add(Me.txtVer)
        Me.grpARController.Controls.Add(Me.lblProtocol)
        Me.grpARController.Controls.Add(Me.lblDataBit)
        Me.grpARController.Controls.Add(Me.lblParity)
        Me.grpARController.Controls.Add(Me.lblDec)
        Me.grpARController.Controls.Add(Me.lblHex)
        Me.grpARController.Controls.Add(Me.txtHex)
        Me.grpARController.Controls.Add(Me.lblBaudRate)
        Me.grpARController.Controls.Add(Me.lblStation)
        Me.grpARController.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARController.Location = New System.Drawing.Point(12, 12)
        Me.grpARController.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARController.Name = "grpARController"
        Me.grpARController.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARController.Size = New System.Drawing.Size(235, 290)
        Me.grpARController.TabIndex = 61
        Me.grpARController.TabStop = False
        Me.grpARController.Text = " 5288 Modbus "
        '
        'txtStopBit
        '
        Me.txtStopBit.Enabled = False
        Me.txtStopBit.Location = New System.Drawing.Point(97, 172)
        Me.txtStopBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStopBit.Name = "txtStopBit"
        Me.txtStopBit.Size = New System.Drawing.Size(114, 21)
        Me.txtStopBit.TabIndex = 43
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(25, 175)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 54
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtProtocol
        '
        Me.txtProtocol.Enabled = False
        Me.txtProtocol.Location = New System.Drawing.Point(97, 207)
        Me.txtProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.txtProtocol.Name = "txtProtocol"
        Me.txtProtocol.Size = New System.Drawing.Size(114, 21)
        Me.txtProtocol.TabIndex = 44
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(97, 137)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 42
        '
        'txtParity
        '
        Me.txtParity.Enabled = False
        Me.txtParity.Location = New System.Drawing.Point(97, 101)
        Me.txtParity.Margin = New System.Windows.Forms.Padding(2)
        Me.txtParity.Name = "txtParity"
        Me.txtParity.Size = New System.Drawing.Size(114, 21)
        Me.txtParity.TabIndex = 41
        '
        'txtDec
        '
        Me.txtDec.Enabled = False
        Me.txtDec.Location = New System.Drawing.Point(169, 32)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 39
        '
        'txtBaudRate
        '
        Me.txtBaudRate.Enabled = False
        Me.txtBaudRate.Location = New System.Drawing.Point(97, 67)
        Me.txtBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(114, 21)
        Me.txtBaudRate.TabIndex = 40
        '
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(25, 245)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 53
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(97, 242)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(54, 21)
        Me.txtVer.TabIndex = 45
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(25, 210)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 52
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(25, 140)
        Me.lblDataBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(71, 15)
        Me.lblDataBit.TabIndex = 51
        Me.lblDataBit.Text = "Data Bit :"
        Me.lblDataBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(25, 104)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 50
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(141, 35)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 49
        Me.lblDec.Text = "Dec"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(75, 35)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 48
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(104, 32)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 38
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(25, 70)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 47
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStation
        '
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(25, 35)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 46
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabController)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 60
        Me.ToolTip1.SetToolTip(Me.SSTabModule, "Restore the settings form module")
        '
        'TabController
        '
        Me.TabController.BackColor = System.Drawing.SystemColors.Control
        Me.TabController.Controls.Add(Me.cmdWiFiSettings)
        Me.TabController.Controls.Add(Me.cmdDBController)
        Me.TabController.Controls.Add(Me.grpRTC)
        Me.TabController.Location = New System.Drawing.Point(4, 23)
        Me.TabController.Margin = New System.Windows.Forms.Padding(2)
        Me.TabController.Name = "TabController"
        Me.TabController.Size = New System.Drawing.Size(262, 263)
        Me.TabController.TabIndex = 7
        Me.TabController.Text = "Controller Settings"
        '
        'cmdWiFiSettings
        '
        Me.cmdWiFiSettings.Image = CType(resources.GetObject("cmdWiFiSettings.Image"), System.Drawing.Image)
        Me.cmdWiFiSettings.Location = New System.Drawing.Point(78, 225)
        Me.cmdWiFiSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdWiFiSettings.Name = "cmdWiFiSettings"
        Me.cmdWiFiSettings.Size = New System.Drawing.Size(31, 31)
        Me.cmdWiFiSettings.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.cmdWiFiSettings, "WiFi Settings")
        Me.cmdWiFiSettings.UseVisualStyleBackColor = True
        '
        'cmdDBController
        '
        Me.cmdDBController.Image = CType(resources.GetObject("cmdDBController.Image"), System.Drawing.Image)
        Me.cmdDBController.Location = New System.Drawing.Point(152, 225)
        Me.cmdDBController.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDBController.Name = "cmdDBController"
        Me.cmdDBController.Size = New System.Drawing.Size(31, 31)
        Me.cmdDBController.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.cmdDBController, "More information")
        Me.cmdDBController.UseVisualStyleBackColor = True
        '
        'grpRTC
        '
        Me.grpRTC.Controls.Add(Me.lblsec)
        Me.grpRTC.Controls.Add(Me.txtCalibration)
        Me.grpRTC.Controls.Add(Me.lblCalibration)
        Me.grpRTC.Controls.Add(Me.cmdSyncRTC)
        Me.grpRTC.Controls.Add(Me.cboMonth)
        Me.grpRTC.Controls.Add(Me.cboDay)
        Me.grpRTC.Controls.Add(Me.lblDay)
        Me.grpRTC.Controls.Add(Me.lblMonth)
        Me.grpRTC.Controls.Add(Me.lblYear)
        Me.grpRTC.Controls.Add(Me.txtWeekday)
        Me.grpRTC.Controls.Add(Me.cmdUpdateRTC)
        Me.grpRTC.Controls.Add(Me.cmdRestoreRTC)
        Me.grpRTC.Controls.Add(Me.cboYear)
        Me.grpRTC.Controls.Add(Me.lblSemicolon2)
        Me.grpRTC.Controls.Add(Me.lblSemicolon1)
        Me.grpRTC.Controls.Add(Me.lblTime)
        Me.grpRTC.Controls.Add(Me.txtSec)
        Me.grpRTC.Controls.Add(Me.txtMin)
        Me.grpRTC.Controls.Add(Me.txtHour)
        Me.grpRTC.Controls.Add(Me.lblWeekday)
        Me.grpRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpRTC.Location = New System.Drawing.Point(18, 7)
        Me.grpRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.grpRTC.Name = "grpRTC"
        Me.grpRTC.Padding = New System.Windows.Forms.Padding(2)
        Me.grpRTC.Size = New System.Drawing.Size(225, 212)
        Me.grpRTC.TabIndex = 57
        Me.grpRTC.TabStop = False
        Me.grpRTC.Text = " Real Time Clock "
        '
        'lblsec
        '
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(149, 21)
        Me.lblsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(59, 15)
        Me.lblsec.TabIndex = 63
        Me.lblsec.Text = "sec/week"
        Me.lblsec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCalibration
        '
        Me.txtCalibration.Enabled = False
        Me.txtCalibration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCalibration.Location = New System.Drawing.Point(99, 19)
        Me.txtCalibration.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCalibration.MaxLength = 2
        Me.txtCalibration.Name = "txtCalibration"
        Me.txtCalibration.Size = New System.Drawing.Size(49, 21)
        Me.txtCalibration.TabIndex = 62
        Me.txtCalibration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCalibration
        '
        Me.lblCalibration.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCalibration.Location = New System.Drawing.Point(23, 22)
        Me.lblCalibration.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCalibration.Name = "lblCalibration"
        Me.lblCalibration.Size = New System.Drawing.Size(73, 15)
        Me.lblCalibration.TabIndex = 61
        Me.lblCalibration.Text = "Calibration :"
        Me.lblCalibration.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSyncRTC
        '
        Me.cmdSyncRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSyncRTC.Location = New System.Drawing.Point(147, 178)
        Me.cmdSyncRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSyncRTC.Name = "cmdSyncRTC"
        Me.cmdSyncRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdSyncRTC.TabIndex = 60
        Me.cmdSyncRTC.Text = "Sync"
        Me.ToolTip1.SetToolTip(Me.cmdSyncRTC, "Synchronize RTC with PC's clock")
        Me.cmdSyncRTC.UseVisualStyleBackColor = True
        '
        'cboMonth
        '
        Me.cboMonth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.FormattingEnabled = True
        Me.cboMonth.Location = New System.Drawing.Point(99, 96)
        Me.cboMonth.Margin = New System.Windows.Forms.Padding(2)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(78, 23)
        Me.cboMonth.TabIndex = 59
        '
        'cboDay
        '
        Me.cboDay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDay.FormattingEnabled = True
        Me.cboDay.Location = New System.Drawing.Point(99, 123)
        Me.cboDay.Margin = New System.Windows.Forms.Padding(2)
        Me.cboDay.Name = "cboDay"
        Me.cboDay.Size = New System.Drawing.Size(78, 23)
        Me.cboDay.TabIndex = 57
        '
        'lblDay
        '
        Me.lblDay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.Location = New System.Drawing.Point(23, 127)
        Me.lblDay.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.Size = New System.Drawing.Size(73, 15)
        Me.lblDay.TabIndex = 58
        Me.lblDay.Text = "Day :"
        Me.lblDay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMonth
        '
        Me.lblMonth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.Location = New System.Drawing.Point(23, 100)
        Me.lblMonth.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(73, 15)
        Me.lblMonth.TabIndex = 56
        Me.lblMonth.Text = "Month :"
        Me.lblMonth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblYear
        '
        Me.lblYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.Location = New System.Drawing.Point(23, 73)
        Me.lblYear.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(73, 15)
        Me.lblYear.TabIndex = 54
        Me.lblYear.Text = "Year :"
        Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtWeekday
        '
        Me.txtWeekday.Enabled = False
        Me.txtWeekday.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeekday.Location = New System.Drawing.Point(99, 44)
        Me.txtWeekday.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWeekday.MaxLength = 2
        Me.txtWeekday.Name = "txtWeekday"
        Me.txtWeekday.Size = New System.Drawing.Size(78, 21)
        Me.txtWeekday.TabIndex = 53
        Me.txtWeekday.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdUpdateRTC
        '
        Me.cmdUpdateRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateRTC.Location = New System.Drawing.Point(82, 178)
        Me.cmdUpdateRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateRTC.Name = "cmdUpdateRTC"
        Me.cmdUpdateRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdUpdateRTC.TabIndex = 7
        Me.cmdUpdateRTC.Text = "Update"
        Me.ToolTip1.SetToolTip(Me.cmdUpdateRTC, "Update controller's RTC")
        Me.cmdUpdateRTC.UseVisualStyleBackColor = True
        '
        'cmdRestoreRTC
        '
        Me.cmdRestoreRTC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreRTC.Location = New System.Drawing.Point(17, 178)
        Me.cmdRestoreRTC.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreRTC.Name = "cmdRestoreRTC"
        Me.cmdRestoreRTC.Size = New System.Drawing.Size(60, 25)
        Me.cmdRestoreRTC.TabIndex = 6
        Me.cmdRestoreRTC.Text = "Restore"
        Me.ToolTip1.SetToolTip(Me.cmdRestoreRTC, "Restore the settings of controller's RTC")
        Me.cmdRestoreRTC.UseVisualStyleBackColor = True
        '
        'cboYear
        '
        Me.cboYear.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYear.FormattingEnabled = True
        Me.cboYear.Location = New System.Drawing.Point(99, 69)
        Me.cboYear.Margin = New System.Windows.Forms.Padding(2)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Size = New System.Drawing.Size(78, 23)
        Me.cboYear.TabIndex = 2
        '
        'lblSemicolon2
        '
        Me.lblSemicolon2.AutoSize = True
        Me.lblSemicolon2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemicolon2.Location = New System.Drawing.Point(141, 153)
        Me.lblSemicolon2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSemicolon2.Name = "lblSemicolon2"
        Me.lblSemicolon2.Size = New System.Drawing.Size(10, 15)
        Me.lblSemicolon2.TabIndex = 52
        Me.lblSemicolon2.Text = ":"
        '
        'lblSemicolon1
        '
        Me.lblSemicolon1.AutoSize = True
        Me.lblSemicolon1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSemicolon1.Location = New System.Drawing.Point(105, 153)
        Me.lblSemicolon1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSemicolon1.Name = "lblSemicolon1"
        Me.lblSemicolon1.Size = New System.Drawing.Size(10, 15)
        Me.lblSemicolon1.TabIndex = 51
        Me.lblSemicolon1.Text = ":"
        '
        'lblTime
        '
        Me.lblTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.Location = New System.Drawing.Point(27, 153)
        Me.lblTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(50, 15)
        Me.lblTime.TabIndex = 50
        Me.lblTime.Text = "Time :"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSec
        '
        Me.txtSec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSec.Location = New System.Drawing.Point(153, 150)
        Me.txtSec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSec.MaxLength = 2
        Me.txtSec.Name = "txtSec"
        Me.txtSec.Size = New System.Drawing.Size(23, 21)
        Me.txtSec.TabIndex = 5
        Me.txtSec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMin
        '
        Me.txtMin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin.Location = New System.Drawing.Point(117, 150)
        Me.txtMin.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMin.MaxLength = 2
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(23, 21)
        Me.txtMin.TabIndex = 4
        Me.txtMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHour
        '
        Me.txtHour.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHour.Location = New System.Drawing.Point(80, 150)
        Me.txtHour.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHour.MaxLength = 2
        Me.txtHour.Name = "txtHour"
        Me.txtHour.Size = New System.Drawing.Size(23, 21)
        Me.txtHour.TabIndex = 3
        Me.txtHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWeekday
        '
        Me.lblWeekday.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeekday.Location = New System.Drawing.Point(23, 47)
        Me.lblWeekday.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblWeekday.Name = "lblWeekday"
        Me.lblWeekday.Size = New System.Drawing.Size(73, 15)
        Me.lblWeekday.TabIndex = 43
        Me.lblWeekday.Text = "Weekday :"
        Me.lblWeekday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpARController)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.GridControllerCOM)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(763, 597)
        Me.picModule.TabIndex = 3
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(742, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'GridControllerCOM
        '
        Me.GridControllerCOM.AllowUserToAddRows = False
        Me.GridControllerCOM.AllowUserToDeleteRows = False
        Me.GridControllerCOM.AllowUserToResizeColumns = False
        Me.GridControllerCOM.AllowUserToResizeRows = False
        Me.GridControllerCOM.BackgroundColor = System.Drawing.Color.White
        Me.GridControllerCOM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridControllerCOM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ComPortColumn, Me.C1, Me.C2, Me.C3, Me.C4, Me.C5, Me.C6, Me.C7, Me.C8, Me.C9, Me.C10, Me.C11})
        Me.GridControllerCOM.GridColor = System.Drawing.Color.White
        Me.GridControllerCOM.Location = New System.Drawing.Point(12, 310)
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
        Me.GridControllerCOM.Size = New System.Drawing.Size(727, 200)
        Me.GridControllerCOM.TabIndex = 62
        '
        'ComPortColumn
        '
        Me.ComPortColumn.HeaderText = "Port"
        Me.ComPortColumn.Name = "Com"
        Me.ComPortColumn.ReadOnly = True
        Me.ComPortColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ComPortColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ComPortColumn.Width = 49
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
        'ControllerCalibrationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm5288"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.grpARController.ResumeLayout(False)
        Me.grpARController.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabController.ResumeLayout(False)
        Me.grpRTC.ResumeLayout(False)
        Me.grpRTC.PerformLayout()
        Me.picModule.ResumeLayout(False)
        CType(Me.GridControllerCOM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
