<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm1051
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm1051))
        Me.cmdRestoreCFS = New System.Windows.Forms.Button
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.txtDataBit = New System.Windows.Forms.TextBox
        Me.lblDataBit = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.lblCSEnable = New System.Windows.Forms.Label
        Me.txtCSEnable = New System.Windows.Forms.TextBox
        Me.txtCSFlag = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.lblProtocol = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.lblStopBit = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.lblParity = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.lblDec = New System.Windows.Forms.Label
        Me.lblCSFlag = New System.Windows.Forms.Label
        Me.lblHex = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblStation = New System.Windows.Forms.Label
        Me.lblsec = New System.Windows.Forms.Label
        Me.txtTimeoutCFS = New System.Windows.Forms.TextBox
        Me.lblTimeoutCFS = New System.Windows.Forms.Label
        Me.cmdUpdateCFS = New System.Windows.Forms.Button
        Me.TabCFS = New System.Windows.Forms.TabPage
        Me.grpDI = New System.Windows.Forms.GroupBox
        Me.lblDI14 = New System.Windows.Forms.Label
        Me.lblDI15 = New System.Windows.Forms.Label
        Me.picDI14 = New System.Windows.Forms.PictureBox
        Me.picDI15 = New System.Windows.Forms.PictureBox
        Me.lblDI12 = New System.Windows.Forms.Label
        Me.lblDI13 = New System.Windows.Forms.Label
        Me.picDI12 = New System.Windows.Forms.PictureBox
        Me.picDI13 = New System.Windows.Forms.PictureBox
        Me.lblDI10 = New System.Windows.Forms.Label
        Me.lblDI11 = New System.Windows.Forms.Label
        Me.picDI10 = New System.Windows.Forms.PictureBox
        Me.picDI11 = New System.Windows.Forms.PictureBox
        Me.lblDI8 = New System.Windows.Forms.Label
        Me.lblDI9 = New System.Windows.Forms.Label
        Me.picDI8 = New System.Windows.Forms.PictureBox
        Me.picDI9 = New System.Windows.Forms.PictureBox
        Me.lblDI6 = New System.Windows.Forms.Label
        Me.lblDI7 = New System.Windows.Forms.Label
        Me.picDI6 = New System.Windows.Forms.PictureBox
        Me.picDI7 = New System.Windows.Forms.PictureBox
        Me.lblDI4 = New System.Windows.Forms.Label
        Me.lblDI5 = New System.Windows.Forms.Label
        Me.picDI4 = New System.Windows.Forms.PictureBox
        Me.picDI5 = New System.Windows.Forms.PictureBox
        Me.lblDI2 = New System.Windows.Forms.Label
        Me.lblDI3 = New System.Windows.Forms.Label
        Me.picDI2 = New System.Windows.Forms.PictureBox
        Me.picDI3 = New System.Windows.Forms.PictureBox
        Me.lblDI0 = New System.Windows.Forms.Label
        Me.lblDI1 = New System.Windows.Forms.Label
        Me.picDI0 = New System.Windows.Forms.PictureBox
        Me.picDI1 = New System.Windows.Forms.PictureBox
        Me.txtDI = New System.Windows.Forms.TextBox
        Me.lblHexDI = New System.Windows.Forms.Label
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabMapping = New System.Windows.Forms.TabPage
        Me.GridMapping = New System.Windows.Forms.DataGridView
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ImageBulb = New System.Windows.Forms.ImageList(Me.components)
        Me.grpARModules.SuspendLayout()
        Me.TabCFS.SuspendLayout()
        Me.grpDI.SuspendLayout()
        CType(Me.picDI14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picModule.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabMapping.SuspendLayout()
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRestoreCFS
        '
        Me.cmdRestoreCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFS.Location = New System.Drawing.Point(52, 191)
        Me.cmdRestoreCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFS.Name = "cmdRestoreCFS"
        Me.cmdRestoreCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreCFS.TabIndex = 15
        Me.cmdRestoreCFS.Text = "Restore"
        Me.cmdRestoreCFS.UseVisualStyleBackColor = True
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.txtDataBit)
        Me.grpARModules.Controls.Add(Me.lblDataBit)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.lblCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSEnable)
        Me.grpARModules.Controls.Add(Me.txtCSFlag)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.lblFirmware)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.lblProtocol)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.lblStopBit)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.lblParity)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.lblDec)
        Me.grpARModules.Controls.Add(Me.lblCSFlag)
        Me.grpARModules.Controls.Add(Me.lblHex)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.lblBaudRate)
        Me.grpARModules.Controls.Add(Me.lblStation)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(235, 290)
        Me.grpARModules.TabIndex = 22
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 1051 Modbus "
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(88, 103)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 37
        Me.txtDataBit.Text = "8"
        '
        'lblDataBit
        '
        Me.lblDataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBit.Location = New System.Drawing.Point(16, 106)
        Me.lblDataBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDataBit.Name = "lblDataBit"
        Me.lblDataBit.Size = New System.Drawing.Size(71, 15)
        Me.lblDataBit.TabIndex = 38
        Me.lblDataBit.Text = "Data Bit :"
        Me.lblDataBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(202, 18)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 35
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(202, 30)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 36
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 20)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 17
        '
        'lblCSEnable
        '
        Me.lblCSEnable.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSEnable.Location = New System.Drawing.Point(9, 260)
        Me.lblCSEnable.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSEnable.Name = "lblCSEnable"
        Me.lblCSEnable.Size = New System.Drawing.Size(127, 15)
        Me.lblCSEnable.TabIndex = 34
        Me.lblCSEnable.Text = "Comm Safety Flag :"
        Me.lblCSEnable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCSEnable
        '
        Me.txtCSEnable.Enabled = False
        Me.txtCSEnable.Location = New System.Drawing.Point(137, 257)
        Me.txtCSEnable.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSEnable.Name = "txtCSEnable"
        Me.txtCSEnable.Size = New System.Drawing.Size(65, 21)
        Me.txtCSEnable.TabIndex = 33
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(26, 230)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 32
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 185)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 31
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'lblFirmware
        '
        Me.lblFirmware.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(16, 191)
        Me.lblFirmware.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Size = New System.Drawing.Size(71, 15)
        Me.lblFirmware.TabIndex = 30
        Me.lblFirmware.Text = "Firmware :"
        Me.lblFirmware.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(88, 188)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 29
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(88, 158)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 28
        '
        'lblProtocol
        '
        Me.lblProtocol.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProtocol.Location = New System.Drawing.Point(16, 161)
        Me.lblProtocol.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblProtocol.Name = "lblProtocol"
        Me.lblProtocol.Size = New System.Drawing.Size(71, 15)
        Me.lblProtocol.TabIndex = 27
        Me.lblProtocol.Text = "Protocol :"
        Me.lblProtocol.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStopBits
        '
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(88, 129)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 26
        '
        'lblStopBit
        '
        Me.lblStopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopBit.Location = New System.Drawing.Point(16, 132)
        Me.lblStopBit.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStopBit.Name = "lblStopBit"
        Me.lblStopBit.Size = New System.Drawing.Size(71, 15)
        Me.lblStopBit.TabIndex = 25
        Me.lblStopBit.Text = "Stop Bit :"
        Me.lblStopBit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboParity
        '
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(88, 74)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 24
        '
        'lblParity
        '
        Me.lblParity.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(16, 78)
        Me.lblParity.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(71, 15)
        Me.lblParity.TabIndex = 23
        Me.lblParity.Text = "Parity :"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaudRate
        '
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(88, 46)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 22
        '
        'lblDec
        '
        Me.lblDec.AutoSize = True
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(132, 23)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        '
        'lblCSFlag
        '
        Me.lblCSFlag.AutoSize = True
        Me.lblCSFlag.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCSFlag.Location = New System.Drawing.Point(26, 214)
        Me.lblCSFlag.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblCSFlag.Name = "lblCSFlag"
        Me.lblCSFlag.Size = New System.Drawing.Size(141, 15)
        Me.lblCSFlag.TabIndex = 19
        Me.lblCSFlag.Text = "The Last Modified Time :"
        '
        'lblHex
        '
        Me.lblHex.AutoSize = True
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(67, 23)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 20)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 16
        '
        'lblBaudRate
        '
        Me.lblBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaudRate.Location = New System.Drawing.Point(16, 50)
        Me.lblBaudRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(71, 15)
        Me.lblBaudRate.TabIndex = 15
        Me.lblBaudRate.Text = "Baud Rate :"
        Me.lblBaudRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStation
        '
        Me.lblStation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStation.Location = New System.Drawing.Point(16, 23)
        Me.lblStation.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(51, 15)
        Me.lblStation.TabIndex = 14
        Me.lblStation.Text = "Station :"
        Me.lblStation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblsec
        '
        Me.lblsec.AutoSize = True
        Me.lblsec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsec.Location = New System.Drawing.Point(196, 160)
        Me.lblsec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblsec.Name = "lblsec"
        Me.lblsec.Size = New System.Drawing.Size(27, 15)
        Me.lblsec.TabIndex = 54
        Me.lblsec.Text = "sec"
        '
        'txtTimeoutCFS
        '
        Me.txtTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutCFS.Location = New System.Drawing.Point(140, 157)
        Me.txtTimeoutCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutCFS.MaxLength = 7
        Me.txtTimeoutCFS.Name = "txtTimeoutCFS"
        Me.txtTimeoutCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutCFS.TabIndex = 14
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(30, 160)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeoutCFS.TabIndex = 52
        Me.lblTimeoutCFS.Text = "Timeout Setting :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUpdateCFS
        '
        Me.cmdUpdateCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFS.Location = New System.Drawing.Point(149, 191)
        Me.cmdUpdateCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFS.Name = "cmdUpdateCFS"
        Me.cmdUpdateCFS.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateCFS.TabIndex = 16
        Me.cmdUpdateCFS.Text = "Update"
        Me.cmdUpdateCFS.UseVisualStyleBackColor = True
        '
        'TabCFS
        '
        Me.TabCFS.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFS.Controls.Add(Me.cmdUpdateCFS)
        Me.TabCFS.Controls.Add(Me.cmdRestoreCFS)
        Me.TabCFS.Controls.Add(Me.lblsec)
        Me.TabCFS.Controls.Add(Me.txtTimeoutCFS)
        Me.TabCFS.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFS.Location = New System.Drawing.Point(4, 23)
        Me.TabCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Name = "TabCFS"
        Me.TabCFS.Padding = New System.Windows.Forms.Padding(2)
        Me.TabCFS.Size = New System.Drawing.Size(262, 263)
        Me.TabCFS.TabIndex = 0
        Me.TabCFS.Text = "Comm. Fail Safe"
        '
        'grpDI
        '
        Me.grpDI.Controls.Add(Me.lblDI14)
        Me.grpDI.Controls.Add(Me.lblDI15)
        Me.grpDI.Controls.Add(Me.picDI14)
        Me.grpDI.Controls.Add(Me.picDI15)
        Me.grpDI.Controls.Add(Me.lblDI12)
        Me.grpDI.Controls.Add(Me.lblDI13)
        Me.grpDI.Controls.Add(Me.picDI12)
        Me.grpDI.Controls.Add(Me.picDI13)
        Me.grpDI.Controls.Add(Me.lblDI10)
        Me.grpDI.Controls.Add(Me.lblDI11)
        Me.grpDI.Controls.Add(Me.picDI10)
        Me.grpDI.Controls.Add(Me.picDI11)
        Me.grpDI.Controls.Add(Me.lblDI8)
        Me.grpDI.Controls.Add(Me.lblDI9)
        Me.grpDI.Controls.Add(Me.picDI8)
        Me.grpDI.Controls.Add(Me.picDI9)
        Me.grpDI.Controls.Add(Me.lblDI6)
        Me.grpDI.Controls.Add(Me.lblDI7)
        Me.grpDI.Controls.Add(Me.picDI6)
        Me.grpDI.Controls.Add(Me.picDI7)
        Me.grpDI.Controls.Add(Me.lblDI4)
        Me.grpDI.Controls.Add(Me.lblDI5)
        Me.grpDI.Controls.Add(Me.picDI4)
        Me.grpDI.Controls.Add(Me.picDI5)
        Me.grpDI.Controls.Add(Me.lblDI2)
        Me.grpDI.Controls.Add(Me.lblDI3)
        Me.grpDI.Controls.Add(Me.picDI2)
        Me.grpDI.Controls.Add(Me.picDI3)
        Me.grpDI.Controls.Add(Me.lblDI0)
        Me.grpDI.Controls.Add(Me.lblDI1)
        Me.grpDI.Controls.Add(Me.picDI0)
        Me.grpDI.Controls.Add(Me.picDI1)
        Me.grpDI.Controls.Add(Me.txtDI)
        Me.grpDI.Controls.Add(Me.lblHexDI)
        Me.grpDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpDI.Location = New System.Drawing.Point(12, 305)
        Me.grpDI.Margin = New System.Windows.Forms.Padding(2)
        Me.grpDI.Name = "grpDI"
        Me.grpDI.Padding = New System.Windows.Forms.Padding(2)
        Me.grpDI.Size = New System.Drawing.Size(510, 102)
        Me.grpDI.TabIndex = 28
        Me.grpDI.TabStop = False
        Me.grpDI.Text = " Digital Input "
        '
        'lblDI14
        '
        Me.lblDI14.AutoSize = True
        Me.lblDI14.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI14.Location = New System.Drawing.Point(77, 76)
        Me.lblDI14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI14.Name = "lblDI14"
        Me.lblDI14.Size = New System.Drawing.Size(28, 12)
        Me.lblDI14.TabIndex = 145
        Me.lblDI14.Text = "DI 14"
        '
        'lblDI15
        '
        Me.lblDI15.AutoSize = True
        Me.lblDI15.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI15.Location = New System.Drawing.Point(38, 76)
        Me.lblDI15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI15.Name = "lblDI15"
        Me.lblDI15.Size = New System.Drawing.Size(28, 12)
        Me.lblDI15.TabIndex = 144
        Me.lblDI15.Text = "DI 15"
        '
        'picDI14
        '
        Me.picDI14.Image = CType(resources.GetObject("picDI14.Image"), System.Drawing.Image)
        Me.picDI14.Location = New System.Drawing.Point(72, 56)
        Me.picDI14.Name = "picDI14"
        Me.picDI14.Size = New System.Drawing.Size(38, 35)
        Me.picDI14.TabIndex = 143
        Me.picDI14.TabStop = False
        '
        'picDI15
        '
        Me.picDI15.Image = CType(resources.GetObject("picDI15.Image"), System.Drawing.Image)
        Me.picDI15.Location = New System.Drawing.Point(33, 56)
        Me.picDI15.Name = "picDI15"
        Me.picDI15.Size = New System.Drawing.Size(38, 35)
        Me.picDI15.TabIndex = 142
        Me.picDI15.TabStop = False
        '
        'lblDI12
        '
        Me.lblDI12.AutoSize = True
        Me.lblDI12.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI12.Location = New System.Drawing.Point(155, 76)
        Me.lblDI12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI12.Name = "lblDI12"
        Me.lblDI12.Size = New System.Drawing.Size(28, 12)
        Me.lblDI12.TabIndex = 141
        Me.lblDI12.Text = "DI 12"
        '
        'lblDI13
        '
        Me.lblDI13.AutoSize = True
        Me.lblDI13.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI13.Location = New System.Drawing.Point(116, 76)
        Me.lblDI13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI13.Name = "lblDI13"
        Me.lblDI13.Size = New System.Drawing.Size(28, 12)
        Me.lblDI13.TabIndex = 140
        Me.lblDI13.Text = "DI 13"
        '
        'picDI12
        '
        Me.picDI12.Image = CType(resources.GetObject("picDI12.Image"), System.Drawing.Image)
        Me.picDI12.Location = New System.Drawing.Point(150, 56)
        Me.picDI12.Name = "picDI12"
        Me.picDI12.Size = New System.Drawing.Size(38, 35)
        Me.picDI12.TabIndex = 139
        Me.picDI12.TabStop = False
        '
        'picDI13
        '
        Me.picDI13.Image = CType(resources.GetObject("picDI13.Image"), System.Drawing.Image)
        Me.picDI13.Location = New System.Drawing.Point(111, 56)
        Me.picDI13.Name = "picDI13"
        Me.picDI13.Size = New System.Drawing.Size(38, 35)
        Me.picDI13.TabIndex = 138
        Me.picDI13.TabStop = False
        '
        'lblDI10
        '
        Me.lblDI10.AutoSize = True
        Me.lblDI10.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI10.Location = New System.Drawing.Point(233, 76)
        Me.lblDI10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI10.Name = "lblDI10"
        Me.lblDI10.Size = New System.Drawing.Size(28, 12)
        Me.lblDI10.TabIndex = 137
        Me.lblDI10.Text = "DI 10"
        '
        'lblDI11
        '
        Me.lblDI11.AutoSize = True
        Me.lblDI11.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI11.Location = New System.Drawing.Point(194, 76)
        Me.lblDI11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI11.Name = "lblDI11"
        Me.lblDI11.Size = New System.Drawing.Size(28, 12)
        Me.lblDI11.TabIndex = 136
        Me.lblDI11.Text = "DI 11"
        '
        'picDI10
        '
        Me.picDI10.Image = CType(resources.GetObject("picDI10.Image"), System.Drawing.Image)
        Me.picDI10.Location = New System.Drawing.Point(228, 56)
        Me.picDI10.Name = "picDI10"
        Me.picDI10.Size = New System.Drawing.Size(38, 35)
        Me.picDI10.TabIndex = 135
        Me.picDI10.TabStop = False
        '
        'picDI11
        '
        Me.picDI11.Image = CType(resources.GetObject("picDI11.Image"), System.Drawing.Image)
        Me.picDI11.Location = New System.Drawing.Point(189, 56)
        Me.picDI11.Name = "picDI11"
        Me.picDI11.Size = New System.Drawing.Size(38, 35)
        Me.picDI11.TabIndex = 134
        Me.picDI11.TabStop = False
        '
        'lblDI8
        '
        Me.lblDI8.AutoSize = True
        Me.lblDI8.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI8.Location = New System.Drawing.Point(313, 76)
        Me.lblDI8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI8.Name = "lblDI8"
        Me.lblDI8.Size = New System.Drawing.Size(23, 12)
        Me.lblDI8.TabIndex = 133
        Me.lblDI8.Text = "DI 8"
        '
        'lblDI9
        '
        Me.lblDI9.AutoSize = True
        Me.lblDI9.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI9.Location = New System.Drawing.Point(274, 76)
        Me.lblDI9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI9.Name = "lblDI9"
        Me.lblDI9.Size = New System.Drawing.Size(23, 12)
        Me.lblDI9.TabIndex = 132
        Me.lblDI9.Text = "DI 9"
        '
        'picDI8
        '
        Me.picDI8.Image = CType(resources.GetObject("picDI8.Image"), System.Drawing.Image)
        Me.picDI8.Location = New System.Drawing.Point(306, 56)
        Me.picDI8.Name = "picDI8"
        Me.picDI8.Size = New System.Drawing.Size(38, 35)
        Me.picDI8.TabIndex = 131
        Me.picDI8.TabStop = False
        '
        'picDI9
        '
        Me.picDI9.Image = CType(resources.GetObject("picDI9.Image"), System.Drawing.Image)
        Me.picDI9.Location = New System.Drawing.Point(267, 56)
        Me.picDI9.Name = "picDI9"
        Me.picDI9.Size = New System.Drawing.Size(38, 35)
        Me.picDI9.TabIndex = 130
        Me.picDI9.TabStop = False
        '
        'lblDI6
        '
        Me.lblDI6.AutoSize = True
        Me.lblDI6.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI6.Location = New System.Drawing.Point(79, 40)
        Me.lblDI6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI6.Name = "lblDI6"
        Me.lblDI6.Size = New System.Drawing.Size(23, 12)
        Me.lblDI6.TabIndex = 129
        Me.lblDI6.Text = "DI 6"
        '
        'lblDI7
        '
        Me.lblDI7.AutoSize = True
        Me.lblDI7.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI7.Location = New System.Drawing.Point(40, 40)
        Me.lblDI7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI7.Name = "lblDI7"
        Me.lblDI7.Size = New System.Drawing.Size(23, 12)
        Me.lblDI7.TabIndex = 128
        Me.lblDI7.Text = "DI 7"
        '
        'picDI6
        '
        Me.picDI6.Image = CType(resources.GetObject("picDI6.Image"), System.Drawing.Image)
        Me.picDI6.Location = New System.Drawing.Point(72, 20)
        Me.picDI6.Name = "picDI6"
        Me.picDI6.Size = New System.Drawing.Size(38, 35)
        Me.picDI6.TabIndex = 127
        Me.picDI6.TabStop = False
        '
        'picDI7
        '
        Me.picDI7.Image = CType(resources.GetObject("picDI7.Image"), System.Drawing.Image)
        Me.picDI7.Location = New System.Drawing.Point(33, 20)
        Me.picDI7.Name = "picDI7"
        Me.picDI7.Size = New System.Drawing.Size(38, 35)
        Me.picDI7.TabIndex = 126
        Me.picDI7.TabStop = False
        '
        'lblDI4
        '
        Me.lblDI4.AutoSize = True
        Me.lblDI4.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI4.Location = New System.Drawing.Point(157, 40)
        Me.lblDI4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI4.Name = "lblDI4"
        Me.lblDI4.Size = New System.Drawing.Size(23, 12)
        Me.lblDI4.TabIndex = 125
        Me.lblDI4.Text = "DI 4"
        '
        'lblDI5
        '
        Me.lblDI5.AutoSize = True
        Me.lblDI5.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI5.Location = New System.Drawing.Point(118, 40)
        Me.lblDI5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI5.Name = "lblDI5"
        Me.lblDI5.Size = New System.Drawing.Size(23, 12)
        Me.lblDI5.TabIndex = 124
        Me.lblDI5.Text = "DI 5"
        '
        'picDI4
        '
        Me.picDI4.Image = CType(resources.GetObject("picDI4.Image"), System.Drawing.Image)
        Me.picDI4.Location = New System.Drawing.Point(150, 20)
        Me.picDI4.Name = "picDI4"
        Me.picDI4.Size = New System.Drawing.Size(38, 35)
        Me.picDI4.TabIndex = 123
        Me.picDI4.TabStop = False
        '
        'picDI5
        '
        Me.picDI5.Image = CType(resources.GetObject("picDI5.Image"), System.Drawing.Image)
        Me.picDI5.Location = New System.Drawing.Point(111, 20)
        Me.picDI5.Name = "picDI5"
        Me.picDI5.Size = New System.Drawing.Size(38, 35)
        Me.picDI5.TabIndex = 122
        Me.picDI5.TabStop = False
        '
        'lblDI2
        '
        Me.lblDI2.AutoSize = True
        Me.lblDI2.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI2.Location = New System.Drawing.Point(235, 40)
        Me.lblDI2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI2.Name = "lblDI2"
        Me.lblDI2.Size = New System.Drawing.Size(23, 12)
        Me.lblDI2.TabIndex = 121
        Me.lblDI2.Text = "DI 2"
        '
        'lblDI3
        '
        Me.lblDI3.AutoSize = True
        Me.lblDI3.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI3.Location = New System.Drawing.Point(196, 40)
        Me.lblDI3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI3.Name = "lblDI3"
        Me.lblDI3.Size = New System.Drawing.Size(23, 12)
        Me.lblDI3.TabIndex = 120
        Me.lblDI3.Text = "DI 3"
        '
        'picDI2
        '
        Me.picDI2.Image = CType(resources.GetObject("picDI2.Image"), System.Drawing.Image)
        Me.picDI2.Location = New System.Drawing.Point(228, 20)
        Me.picDI2.Name = "picDI2"
        Me.picDI2.Size = New System.Drawing.Size(38, 35)
        Me.picDI2.TabIndex = 119
        Me.picDI2.TabStop = False
        '
        'picDI3
        '
        Me.picDI3.Image = CType(resources.GetObject("picDI3.Image"), System.Drawing.Image)
        Me.picDI3.Location = New System.Drawing.Point(189, 20)
        Me.picDI3.Name = "picDI3"
        Me.picDI3.Size = New System.Drawing.Size(38, 35)
        Me.picDI3.TabIndex = 118
        Me.picDI3.TabStop = False
        '
        'lblDI0
        '
        Me.lblDI0.AutoSize = True
        Me.lblDI0.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI0.Location = New System.Drawing.Point(313, 40)
        Me.lblDI0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI0.Name = "lblDI0"
        Me.lblDI0.Size = New System.Drawing.Size(23, 12)
        Me.lblDI0.TabIndex = 117
        Me.lblDI0.Text = "DI 0"
        '
        'lblDI1
        '
        Me.lblDI1.AutoSize = True
        Me.lblDI1.Font = New System.Drawing.Font("Arial", 6.75!)
        Me.lblDI1.Location = New System.Drawing.Point(274, 40)
        Me.lblDI1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDI1.Name = "lblDI1"
        Me.lblDI1.Size = New System.Drawing.Size(23, 12)
        Me.lblDI1.TabIndex = 116
        Me.lblDI1.Text = "DI 1"
        '
        'picDI0
        '
        Me.picDI0.Image = CType(resources.GetObject("picDI0.Image"), System.Drawing.Image)
        Me.picDI0.Location = New System.Drawing.Point(306, 20)
        Me.picDI0.Name = "picDI0"
        Me.picDI0.Size = New System.Drawing.Size(38, 35)
        Me.picDI0.TabIndex = 115
        Me.picDI0.TabStop = False
        '
        'picDI1
        '
        Me.picDI1.Image = CType(resources.GetObject("picDI1.Image"), System.Drawing.Image)
        Me.picDI1.Location = New System.Drawing.Point(267, 20)
        Me.picDI1.Name = "picDI1"
        Me.picDI1.Size = New System.Drawing.Size(38, 35)
        Me.picDI1.TabIndex = 114
        Me.picDI1.TabStop = False
        '
        'txtDI
        '
        Me.txtDI.Location = New System.Drawing.Point(371, 37)
        Me.txtDI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDI.Name = "txtDI"
        Me.txtDI.ReadOnly = True
        Me.txtDI.Size = New System.Drawing.Size(100, 21)
        Me.txtDI.TabIndex = 49
        '
        'lblHexDI
        '
        Me.lblHexDI.AutoSize = True
        Me.lblHexDI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexDI.Location = New System.Drawing.Point(368, 19)
        Me.lblHexDI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexDI.Name = "lblHexDI"
        Me.lblHexDI.Size = New System.Drawing.Size(104, 15)
        Me.lblHexDI.TabIndex = 48
        Me.lblHexDI.Text = "Digital Input (Hex)"
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpDI)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(740, 585)
        Me.picModule.TabIndex = 3
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(720, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 66
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabMapping)
        Me.SSTabModule.Controls.Add(Me.TabCFS)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 25
        '
        'TabMapping
        '
        Me.TabMapping.BackColor = System.Drawing.SystemColors.Control
        Me.TabMapping.Controls.Add(Me.GridMapping)
        Me.TabMapping.ForeColor = System.Drawing.Color.Black
        Me.TabMapping.Location = New System.Drawing.Point(4, 23)
        Me.TabMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.TabMapping.Name = "TabMapping"
        Me.TabMapping.Size = New System.Drawing.Size(262, 263)
        Me.TabMapping.TabIndex = 2
        Me.TabMapping.Text = "Modbus Mapping"
        '
        'GridMapping
        '
        Me.GridMapping.AllowUserToAddRows = False
        Me.GridMapping.AllowUserToDeleteRows = False
        Me.GridMapping.AllowUserToResizeColumns = False
        Me.GridMapping.AllowUserToResizeRows = False
        Me.GridMapping.BackgroundColor = System.Drawing.Color.White
        Me.GridMapping.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridMapping.GridColor = System.Drawing.Color.White
        Me.GridMapping.Location = New System.Drawing.Point(3, 4)
        Me.GridMapping.Margin = New System.Windows.Forms.Padding(2)
        Me.GridMapping.MultiSelect = False
        Me.GridMapping.Name = "GridMapping"
        Me.GridMapping.ReadOnly = True
        Me.GridMapping.RowHeadersVisible = False
        Me.GridMapping.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridMapping.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.GridMapping.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.GridMapping.RowTemplate.Height = 20
        Me.GridMapping.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridMapping.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridMapping.Size = New System.Drawing.Size(255, 255)
        Me.GridMapping.TabIndex = 0
        Me.GridMapping.TabStop = False
        '
        'ImageBulb
        '
        Me.ImageBulb.ImageStream = CType(resources.GetObject("ImageBulb.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageBulb.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageBulb.Images.SetKeyName(0, "Pic_On.ico")
        Me.ImageBulb.Images.SetKeyName(1, "Pic_Off.ico")
        '
        'frm1051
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
        Me.Name = "frm1051"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.TabCFS.ResumeLayout(False)
        Me.TabCFS.PerformLayout()
        Me.grpDI.ResumeLayout(False)
        Me.grpDI.PerformLayout()
        CType(Me.picDI14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picModule.ResumeLayout(False)
        Me.SSTabModule.ResumeLayout(False)
        Me.TabMapping.ResumeLayout(False)
        CType(Me.GridMapping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdRestoreCFS As System.Windows.Forms.Button
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents txtDataBit As System.Windows.Forms.TextBox
    Friend WithEvents lblDataBit As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents lblCSEnable As System.Windows.Forms.Label
    Friend WithEvents txtCSEnable As System.Windows.Forms.TextBox
    Friend WithEvents txtCSFlag As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents lblFirmware As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents lblProtocol As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblDec As System.Windows.Forms.Label
    Friend WithEvents lblCSFlag As System.Windows.Forms.Label
    Friend WithEvents lblHex As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents lblsec As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutCFS As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
    Friend WithEvents cmdUpdateCFS As System.Windows.Forms.Button
    Friend WithEvents TabCFS As System.Windows.Forms.TabPage
    Friend WithEvents grpDI As System.Windows.Forms.GroupBox
    Friend WithEvents txtDI As System.Windows.Forms.TextBox
    Friend WithEvents lblHexDI As System.Windows.Forms.Label
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabMapping As System.Windows.Forms.TabPage
    Friend WithEvents GridMapping As System.Windows.Forms.DataGridView
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents ImageBulb As System.Windows.Forms.ImageList
    Friend WithEvents lblDI14 As System.Windows.Forms.Label
    Friend WithEvents lblDI15 As System.Windows.Forms.Label
    Friend WithEvents picDI14 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI15 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI12 As System.Windows.Forms.Label
    Friend WithEvents lblDI13 As System.Windows.Forms.Label
    Friend WithEvents picDI12 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI13 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI10 As System.Windows.Forms.Label
    Friend WithEvents lblDI11 As System.Windows.Forms.Label
    Friend WithEvents picDI10 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI11 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI8 As System.Windows.Forms.Label
    Friend WithEvents lblDI9 As System.Windows.Forms.Label
    Friend WithEvents picDI8 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI9 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI6 As System.Windows.Forms.Label
    Friend WithEvents lblDI7 As System.Windows.Forms.Label
    Friend WithEvents picDI6 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI4 As System.Windows.Forms.Label
    Friend WithEvents lblDI5 As System.Windows.Forms.Label
    Friend WithEvents picDI4 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI2 As System.Windows.Forms.Label
    Friend WithEvents lblDI3 As System.Windows.Forms.Label
    Friend WithEvents picDI2 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents lblDI1 As System.Windows.Forms.Label
    Friend WithEvents picDI0 As System.Windows.Forms.PictureBox
    Friend WithEvents picDI1 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
