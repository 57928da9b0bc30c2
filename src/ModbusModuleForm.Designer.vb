<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModbusModuleForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModbusModuleForm))
        Me.picModule = New System.Windows.Forms.Panel
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabRFSettings = New System.Windows.Forms.TabPage
        Me.lblRFRange5 = New System.Windows.Forms.Label
        Me.lblRFSyncTime = New System.Windows.Forms.Label
        Me.txtRFSyncTime = New System.Windows.Forms.TextBox
        Me.lblRFRange4 = New System.Windows.Forms.Label
        Me.lblRFRange2 = New System.Windows.Forms.Label
        Me.lblRFRange1 = New System.Windows.Forms.Label
        Me.lblRFRange3 = New System.Windows.Forms.Label
        Me.lblK = New System.Windows.Forms.Label
        Me.cboRFModel = New System.Windows.Forms.ComboBox
        Me.lblRFGroup = New System.Windows.Forms.Label
        Me.txtRFGroup = New System.Windows.Forms.TextBox
        Me.lblRFDataRate = New System.Windows.Forms.Label
        Me.txtRFDataRate = New System.Windows.Forms.TextBox
        Me.lblRFModel = New System.Windows.Forms.Label
        Me.lblRFID = New System.Windows.Forms.Label
        Me.txtRFID = New System.Windows.Forms.TextBox
        Me.lblRFChannel = New System.Windows.Forms.Label
        Me.txtRFChannel = New System.Windows.Forms.TextBox
        Me.lblRFPower = New System.Windows.Forms.Label
        Me.txtRFPower = New System.Windows.Forms.TextBox
        Me.cmdUpdateRF = New System.Windows.Forms.Button
        Me.cmdRestoreRF = New System.Windows.Forms.Button
        Me.grpARModules = New System.Windows.Forms.GroupBox
        Me.lblMS = New System.Windows.Forms.Label
        Me.txtRFWait = New System.Windows.Forms.TextBox
        Me.lblRFWait = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.cmdUp = New System.Windows.Forms.Button
        Me.cmdDown = New System.Windows.Forms.Button
        Me.txtDec = New System.Windows.Forms.TextBox
        Me.cmdUpdateModuleCommParameter = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtVer = New System.Windows.Forms.TextBox
        Me.cboProtocol = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cboStopBits = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboParity = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cboBaudRate = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHex = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picModule.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabRFSettings.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(766, 598)
        Me.picModule.TabIndex = 1
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabRFSettings)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 25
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
        Me.TabRFSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.TabRFSettings.Name = "TabRFSettings"
        Me.TabRFSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.TabRFSettings.Size = New System.Drawing.Size(262, 263)
        Me.TabRFSettings.TabIndex = 1
        Me.TabRFSettings.Text = "RF Settings"
        '
        'lblRFRange5
        '
        Me.lblRFRange5.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange5.Location = New System.Drawing.Point(171, 125)
        Me.lblRFRange5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange5.Name = "lblRFRange5"
        Me.lblRFRange5.Size = New System.Drawing.Size(81, 14)
        Me.lblRFRange5.TabIndex = 143
        Me.lblRFRange5.Text = "0 ~ 3600 sec"
        Me.lblRFRange5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFSyncTime
        '
        Me.lblRFSyncTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFSyncTime.Location = New System.Drawing.Point(20, 125)
        Me.lblRFSyncTime.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFSyncTime.Name = "lblRFSyncTime"
        Me.lblRFSyncTime.Size = New System.Drawing.Size(80, 15)
        Me.lblRFSyncTime.TabIndex = 142
        Me.lblRFSyncTime.Text = "Sync Time :"
        Me.lblRFSyncTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFSyncTime
        '
        Me.txtRFSyncTime.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFSyncTime.Location = New System.Drawing.Point(101, 122)
        Me.txtRFSyncTime.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFSyncTime.MaxLength = 4
        Me.txtRFSyncTime.Name = "txtRFSyncTime"
        Me.txtRFSyncTime.Size = New System.Drawing.Size(69, 21)
        Me.txtRFSyncTime.TabIndex = 17
        '
        'lblRFRange4
        '
        Me.lblRFRange4.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange4.Location = New System.Drawing.Point(171, 100)
        Me.lblRFRange4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange4.Name = "lblRFRange4"
        Me.lblRFRange4.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange4.TabIndex = 140
        Me.lblRFRange4.Text = "0 ~ 200"
        Me.lblRFRange4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange2
        '
        Me.lblRFRange2.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange2.Location = New System.Drawing.Point(171, 50)
        Me.lblRFRange2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange2.Name = "lblRFRange2"
        Me.lblRFRange2.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange2.TabIndex = 139
        Me.lblRFRange2.Text = "1 ~ 65535"
        Me.lblRFRange2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange1
        '
        Me.lblRFRange1.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange1.Location = New System.Drawing.Point(171, 25)
        Me.lblRFRange1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange1.Name = "lblRFRange1"
        Me.lblRFRange1.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange1.TabIndex = 138
        Me.lblRFRange1.Text = "0 ~ 65535"
        Me.lblRFRange1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRFRange3
        '
        Me.lblRFRange3.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblRFRange3.Location = New System.Drawing.Point(171, 75)
        Me.lblRFRange3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFRange3.Name = "lblRFRange3"
        Me.lblRFRange3.Size = New System.Drawing.Size(65, 14)
        Me.lblRFRange3.TabIndex = 137
        Me.lblRFRange3.Text = "0 ~ 6"
        Me.lblRFRange3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblK
        '
        Me.lblK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK.Location = New System.Drawing.Point(171, 177)
        Me.lblK.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblK.Name = "lblK"
        Me.lblK.Size = New System.Drawing.Size(16, 15)
        Me.lblK.TabIndex = 136
        Me.lblK.Text = "K"
        Me.lblK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblK.Visible = False
        '
        'cboRFModel
        '
        Me.cboRFModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRFModel.FormattingEnabled = True
        Me.cboRFModel.Items.AddRange(New Object() {"Master", "Slave"})
        Me.cboRFModel.Location = New System.Drawing.Point(101, 147)
        Me.cboRFModel.Margin = New System.Windows.Forms.Padding(2)
        Me.cboRFModel.Name = "cboRFModel"
        Me.cboRFModel.Size = New System.Drawing.Size(69, 23)
        Me.cboRFModel.TabIndex = 18
        Me.cboRFModel.Text = "Master"
        '
        'lblRFGroup
        '
        Me.lblRFGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFGroup.Location = New System.Drawing.Point(20, 25)
        Me.lblRFGroup.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFGroup.Name = "lblRFGroup"
        Me.lblRFGroup.Size = New System.Drawing.Size(80, 15)
        Me.lblRFGroup.TabIndex = 134
        Me.lblRFGroup.Text = "RF Group :"
        Me.lblRFGroup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFGroup
        '
        Me.txtRFGroup.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFGroup.Location = New System.Drawing.Point(101, 22)
        Me.txtRFGroup.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFGroup.MaxLength = 5
        Me.txtRFGroup.Name = "txtRFGroup"
        Me.txtRFGroup.Size = New System.Drawing.Size(69, 21)
        Me.txtRFGroup.TabIndex = 13
        '
        'lblRFDataRate
        '
        Me.lblRFDataRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFDataRate.Location = New System.Drawing.Point(20, 177)
        Me.lblRFDataRate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFDataRate.Name = "lblRFDataRate"
        Me.lblRFDataRate.Size = New System.Drawing.Size(80, 15)
        Me.lblRFDataRate.TabIndex = 132
        Me.lblRFDataRate.Text = "Data Rate :"
        Me.lblRFDataRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFDataRate
        '
        Me.txtRFDataRate.Enabled = False
        Me.txtRFDataRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFDataRate.Location = New System.Drawing.Point(101, 174)
        Me.txtRFDataRate.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFDataRate.Name = "txtRFDataRate"
        Me.txtRFDataRate.Size = New System.Drawing.Size(69, 21)
        Me.txtRFDataRate.TabIndex = 19
        Me.txtRFDataRate.Text = "250 K"
        '
        'lblRFModel
        '
        Me.lblRFModel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFModel.Location = New System.Drawing.Point(20, 151)
        Me.lblRFModel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFModel.Name = "lblRFModel"
        Me.lblRFModel.Size = New System.Drawing.Size(80, 15)
        Me.lblRFModel.TabIndex = 130
        Me.lblRFModel.Text = "Model :"
        Me.lblRFModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRFID
        '
        Me.lblRFID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFID.Location = New System.Drawing.Point(20, 50)
        Me.lblRFID.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFID.Name = "lblRFID"
        Me.lblRFID.Size = New System.Drawing.Size(80, 15)
        Me.lblRFID.TabIndex = 129
        Me.lblRFID.Text = "RF ID :"
        Me.lblRFID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFID
        '
        Me.txtRFID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFID.Location = New System.Drawing.Point(101, 47)
        Me.txtRFID.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFID.MaxLength = 5
        Me.txtRFID.Name = "txtRFID"
        Me.txtRFID.Size = New System.Drawing.Size(69, 21)
        Me.txtRFID.TabIndex = 14
        '
        'lblRFChannel
        '
        Me.lblRFChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFChannel.Location = New System.Drawing.Point(20, 100)
        Me.lblRFChannel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFChannel.Name = "lblRFChannel"
        Me.lblRFChannel.Size = New System.Drawing.Size(80, 15)
        Me.lblRFChannel.TabIndex = 127
        Me.lblRFChannel.Text = "RF Channel :"
        Me.lblRFChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFChannel
        '
        Me.txtRFChannel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFChannel.Location = New System.Drawing.Point(101, 97)
        Me.txtRFChannel.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFChannel.MaxLength = 3
        Me.txtRFChannel.Name = "txtRFChannel"
        Me.txtRFChannel.Size = New System.Drawing.Size(69, 21)
        Me.txtRFChannel.TabIndex = 16
        '
        'lblRFPower
        '
        Me.lblRFPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFPower.Location = New System.Drawing.Point(20, 75)
        Me.lblRFPower.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFPower.Name = "lblRFPower"
        Me.lblRFPower.Size = New System.Drawing.Size(80, 15)
        Me.lblRFPower.TabIndex = 125
        Me.lblRFPower.Text = "RF Power :"
        Me.lblRFPower.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFPower
        '
        Me.txtRFPower.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFPower.Location = New System.Drawing.Point(101, 72)
        Me.txtRFPower.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFPower.MaxLength = 1
        Me.txtRFPower.Name = "txtRFPower"
        Me.txtRFPower.Size = New System.Drawing.Size(69, 21)
        Me.txtRFPower.TabIndex = 15
        '
        'cmdUpdateRF
        '
        Me.cmdUpdateRF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateRF.Location = New System.Drawing.Point(152, 211)
        Me.cmdUpdateRF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateRF.Name = "cmdUpdateRF"
        Me.cmdUpdateRF.Size = New System.Drawing.Size(61, 26)
        Me.cmdUpdateRF.TabIndex = 21
        Me.cmdUpdateRF.Text = "Update"
        Me.cmdUpdateRF.UseVisualStyleBackColor = True
        '
        'cmdRestoreRF
        '
        Me.cmdRestoreRF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreRF.Location = New System.Drawing.Point(52, 211)
        Me.cmdRestoreRF.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreRF.Name = "cmdRestoreRF"
        Me.cmdRestoreRF.Size = New System.Drawing.Size(61, 26)
        Me.cmdRestoreRF.TabIndex = 20
        Me.cmdRestoreRF.Text = "Restore"
        Me.cmdRestoreRF.UseVisualStyleBackColor = True
        '
        'grpARModules
        '
        Me.grpARModules.Controls.Add(Me.lblMS)
        Me.grpARModules.Controls.Add(Me.txtRFWait)
        Me.grpARModules.Controls.Add(Me.lblRFWait)
        Me.grpARModules.Controls.Add(Me.TextBox1)
        Me.grpARModules.Controls.Add(Me.Label63)
        Me.grpARModules.Controls.Add(Me.cmdUp)
        Me.grpARModules.Controls.Add(Me.cmdDown)
        Me.grpARModules.Controls.Add(Me.txtDec)
        Me.grpARModules.Controls.Add(Me.cmdUpdateModuleCommParameter)
        Me.grpARModules.Controls.Add(Me.Label25)
        Me.grpARModules.Controls.Add(Me.txtVer)
        Me.grpARModules.Controls.Add(Me.cboProtocol)
        Me.grpARModules.Controls.Add(Me.Label23)
        Me.grpARModules.Controls.Add(Me.cboStopBits)
        Me.grpARModules.Controls.Add(Me.Label24)
        Me.grpARModules.Controls.Add(Me.cboParity)
        Me.grpARModules.Controls.Add(Me.Label22)
        Me.grpARModules.Controls.Add(Me.cboBaudRate)
        Me.grpARModules.Controls.Add(Me.Label5)
        Me.grpARModules.Controls.Add(Me.Label2)
        Me.grpARModules.Controls.Add(Me.txtHex)
        Me.grpARModules.Controls.Add(Me.Label3)
        Me.grpARModules.Controls.Add(Me.Label4)
        Me.grpARModules.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpARModules.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpARModules.Location = New System.Drawing.Point(12, 12)
        Me.grpARModules.Margin = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Name = "grpARModules"
        Me.grpARModules.Padding = New System.Windows.Forms.Padding(2)
        Me.grpARModules.Size = New System.Drawing.Size(235, 290)
        Me.grpARModules.TabIndex = 0
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 3450 Modbus "
        '
        'lblMS
        '
        Me.lblMS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMS.Location = New System.Drawing.Point(179, 212)
        Me.lblMS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(26, 15)
        Me.lblMS.TabIndex = 44
        Me.lblMS.Text = "ms"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFWait
        '
        Me.txtRFWait.Enabled = False
        Me.txtRFWait.Location = New System.Drawing.Point(88, 209)
        Me.txtRFWait.Margin = New System.Windows.Forms.Padding(2)
        Me.txtRFWait.MaxLength = 5
        Me.txtRFWait.Name = "txtRFWait"
        Me.txtRFWait.Size = New System.Drawing.Size(89, 21)
        Me.txtRFWait.TabIndex = 10
        Me.txtRFWait.Text = "0"
        '
        'lblRFWait
        '
        Me.lblRFWait.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRFWait.Location = New System.Drawing.Point(16, 211)
        Me.lblRFWait.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRFWait.Name = "lblRFWait"
        Me.lblRFWait.Size = New System.Drawing.Size(71, 15)
        Me.lblRFWait.TabIndex = 43
        Me.lblRFWait.Text = "Wait Time :"
        Me.lblRFWait.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(88, 119)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(114, 21)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "8"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(16, 121)
        Me.Label63.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(71, 15)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "Data Bit :"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdUp
        '
        Me.cmdUp.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdUp.Image = CType(resources.GetObject("cmdUp.Image"), System.Drawing.Image)
        Me.cmdUp.Location = New System.Drawing.Point(202, 26)
        Me.cmdUp.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(17, 14)
        Me.cmdUp.TabIndex = 3
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Font = New System.Drawing.Font("細明體", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.cmdDown.Image = CType(resources.GetObject("cmdDown.Image"), System.Drawing.Image)
        Me.cmdDown.Location = New System.Drawing.Point(202, 38)
        Me.cmdDown.Margin = New System.Windows.Forms.Padding(1)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(17, 14)
        Me.cmdDown.TabIndex = 4
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 28)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 2
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 236)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 12
        Me.cmdUpdateModuleCommParameter.Text = "Update"
        Me.cmdUpdateModuleCommParameter.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(16, 241)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 15)
        Me.Label25.TabIndex = 30
        Me.Label25.Text = "Firmware :"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVer
        '
        Me.txtVer.Enabled = False
        Me.txtVer.Location = New System.Drawing.Point(88, 239)
        Me.txtVer.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVer.Name = "txtVer"
        Me.txtVer.Size = New System.Drawing.Size(50, 21)
        Me.txtVer.TabIndex = 11
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(88, 178)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(16, 181)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(71, 15)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Protocol :"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboStopBits
        '
        Me.cboStopBits.FormattingEnabled = True
        Me.cboStopBits.Items.AddRange(New Object() {"1", "2"})
        Me.cboStopBits.Location = New System.Drawing.Point(88, 148)
        Me.cboStopBits.Margin = New System.Windows.Forms.Padding(2)
        Me.cboStopBits.Name = "cboStopBits"
        Me.cboStopBits.Size = New System.Drawing.Size(114, 23)
        Me.cboStopBits.TabIndex = 8
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(16, 151)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 15)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Stop Bit :"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboParity
        '
        Me.cboParity.FormattingEnabled = True
        Me.cboParity.Items.AddRange(New Object() {"None", "Odd", "Even"})
        Me.cboParity.Location = New System.Drawing.Point(88, 88)
        Me.cboParity.Margin = New System.Windows.Forms.Padding(2)
        Me.cboParity.Name = "cboParity"
        Me.cboParity.Size = New System.Drawing.Size(114, 23)
        Me.cboParity.TabIndex = 6
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(16, 91)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(71, 15)
        Me.Label22.TabIndex = 23
        Me.Label22.Text = "Parity :"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboBaudRate
        '
        Me.cboBaudRate.FormattingEnabled = True
        Me.cboBaudRate.Items.AddRange(New Object() {"300", "600", "1200", "2400", "4800", "9600", "14400", "19200", "28800", "38400", "57600", "115200"})
        Me.cboBaudRate.Location = New System.Drawing.Point(88, 58)
        Me.cboBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBaudRate.Name = "cboBaudRate"
        Me.cboBaudRate.Size = New System.Drawing.Size(114, 23)
        Me.cboBaudRate.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 31)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Dec"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(67, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Hex"
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 28)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 61)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Baud Rate :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 15)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Station :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ModbusModuleForm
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
        Me.Name = "ModbusModuleForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.SSTabModule.ResumeLayout(False)
        Me.TabRFSettings.ResumeLayout(False)
        Me.TabRFSettings.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picModule As System.Windows.Forms.Panel
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabRFSettings As System.Windows.Forms.TabPage
    Friend WithEvents grpARModules As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents txtDec As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateModuleCommParameter As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtVer As System.Windows.Forms.TextBox
    Friend WithEvents cboProtocol As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cboStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cboBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRFRange5 As System.Windows.Forms.Label
    Friend WithEvents lblRFSyncTime As System.Windows.Forms.Label
    Friend WithEvents txtRFSyncTime As System.Windows.Forms.TextBox
    Friend WithEvents lblRFRange4 As System.Windows.Forms.Label
    Friend WithEvents lblRFRange2 As System.Windows.Forms.Label
    Friend WithEvents lblRFRange1 As System.Windows.Forms.Label
    Friend WithEvents lblRFRange3 As System.Windows.Forms.Label
    Friend WithEvents lblK As System.Windows.Forms.Label
    Friend WithEvents cboRFModel As System.Windows.Forms.ComboBox
    Friend WithEvents lblRFGroup As System.Windows.Forms.Label
    Friend WithEvents txtRFGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblRFDataRate As System.Windows.Forms.Label
    Friend WithEvents txtRFDataRate As System.Windows.Forms.TextBox
    Friend WithEvents lblRFModel As System.Windows.Forms.Label
    Friend WithEvents lblRFID As System.Windows.Forms.Label
    Friend WithEvents txtRFID As System.Windows.Forms.TextBox
    Friend WithEvents lblRFChannel As System.Windows.Forms.Label
    Friend WithEvents txtRFChannel As System.Windows.Forms.TextBox
    Friend WithEvents lblRFPower As System.Windows.Forms.Label
    Friend WithEvents txtRFPower As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateRF As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreRF As System.Windows.Forms.Button
    Friend WithEvents lblMS As System.Windows.Forms.Label
    Friend WithEvents txtRFWait As System.Windows.Forms.TextBox
    Friend WithEvents lblRFWait As System.Windows.Forms.Label
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
