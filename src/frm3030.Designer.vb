<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm3030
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm3030))
        Me.picModule = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.grpAudio = New System.Windows.Forms.GroupBox
        Me.lblAudioSettings = New System.Windows.Forms.Label
        Me.cmdAudioSettings = New System.Windows.Forms.Button
        Me.lblSection = New System.Windows.Forms.Label
        Me.txtSection = New System.Windows.Forms.TextBox
        Me.cmdLouder = New System.Windows.Forms.Button
        Me.cmdStopSec = New System.Windows.Forms.Button
        Me.cmdCycle = New System.Windows.Forms.Button
        Me.cmdPlaySec = New System.Windows.Forms.Button
        Me.cmdSofter = New System.Windows.Forms.Button
        Me.SSTabModule = New System.Windows.Forms.TabControl
        Me.TabCFSAudio = New System.Windows.Forms.TabPage
        Me.lblPlayMode = New System.Windows.Forms.Label
        Me.cboPlayModeCFS = New System.Windows.Forms.ComboBox
        Me.lblSectionCFS = New System.Windows.Forms.Label
        Me.txtSectionCFS = New System.Windows.Forms.TextBox
        Me.txtTimeoutAudio = New System.Windows.Forms.TextBox
        Me.cmdUpdateCFSAudio = New System.Windows.Forms.Button
        Me.cmdRestoreCFSAudio = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblTimeoutCFS = New System.Windows.Forms.Label
        Me.TabPOAO = New System.Windows.Forms.TabPage
        Me.lblPlayModePOAO = New System.Windows.Forms.Label
        Me.cboPlayModePOAO = New System.Windows.Forms.ComboBox
        Me.lblSectionPOAO = New System.Windows.Forms.Label
        Me.txtSectionPOAO = New System.Windows.Forms.TextBox
        Me.cmdUpdatePOAO = New System.Windows.Forms.Button
        Me.cmdRestorePOAO = New System.Windows.Forms.Button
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
        Me.TimerSearch = New System.Windows.Forms.Timer(Me.components)
        Me.picModule.SuspendLayout()
        Me.grpAudio.SuspendLayout()
        Me.SSTabModule.SuspendLayout()
        Me.TabCFSAudio.SuspendLayout()
        Me.TabPOAO.SuspendLayout()
        Me.grpARModules.SuspendLayout()
        Me.SuspendLayout()
        '
        'picModule
        '
        Me.picModule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picModule.Controls.Add(Me.VScrollBar1)
        Me.picModule.Controls.Add(Me.grpAudio)
        Me.picModule.Controls.Add(Me.SSTabModule)
        Me.picModule.Controls.Add(Me.grpARModules)
        Me.picModule.Location = New System.Drawing.Point(3, 5)
        Me.picModule.Name = "picModule"
        Me.picModule.Size = New System.Drawing.Size(740, 585)
        Me.picModule.TabIndex = 0
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 20
        Me.VScrollBar1.Location = New System.Drawing.Point(720, 0)
        Me.VScrollBar1.Maximum = 300
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 152)
        Me.VScrollBar1.SmallChange = 10
        Me.VScrollBar1.TabIndex = 67
        '
        'grpAudio
        '
        Me.grpAudio.Controls.Add(Me.lblAudioSettings)
        Me.grpAudio.Controls.Add(Me.cmdAudioSettings)
        Me.grpAudio.Controls.Add(Me.lblSection)
        Me.grpAudio.Controls.Add(Me.txtSection)
        Me.grpAudio.Controls.Add(Me.cmdLouder)
        Me.grpAudio.Controls.Add(Me.cmdStopSec)
        Me.grpAudio.Controls.Add(Me.cmdCycle)
        Me.grpAudio.Controls.Add(Me.cmdPlaySec)
        Me.grpAudio.Controls.Add(Me.cmdSofter)
        Me.grpAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAudio.Location = New System.Drawing.Point(12, 305)
        Me.grpAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.grpAudio.Name = "grpAudio"
        Me.grpAudio.Padding = New System.Windows.Forms.Padding(2)
        Me.grpAudio.Size = New System.Drawing.Size(510, 62)
        Me.grpAudio.TabIndex = 26
        Me.grpAudio.TabStop = False
        Me.grpAudio.Text = " Audio Panel "
        '
        'lblAudioSettings
        '
        Me.lblAudioSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudioSettings.Location = New System.Drawing.Point(344, 28)
        Me.lblAudioSettings.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAudioSettings.Name = "lblAudioSettings"
        Me.lblAudioSettings.Size = New System.Drawing.Size(92, 15)
        Me.lblAudioSettings.TabIndex = 93
        Me.lblAudioSettings.Text = "Audio Settings :"
        Me.lblAudioSettings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdAudioSettings
        '
        Me.cmdAudioSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAudioSettings.Image = CType(resources.GetObject("cmdAudioSettings.Image"), System.Drawing.Image)
        Me.cmdAudioSettings.Location = New System.Drawing.Point(436, 19)
        Me.cmdAudioSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAudioSettings.Name = "cmdAudioSettings"
        Me.cmdAudioSettings.Size = New System.Drawing.Size(32, 32)
        Me.cmdAudioSettings.TabIndex = 92
        Me.cmdAudioSettings.UseVisualStyleBackColor = True
        '
        'lblSection
        '
        Me.lblSection.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSection.Location = New System.Drawing.Point(24, 28)
        Me.lblSection.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.Size = New System.Drawing.Size(54, 15)
        Me.lblSection.TabIndex = 91
        Me.lblSection.Text = "Section :"
        Me.lblSection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSection
        '
        Me.txtSection.Location = New System.Drawing.Point(79, 25)
        Me.txtSection.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(54, 21)
        Me.txtSection.TabIndex = 90
        '
        'cmdLouder
        '
        Me.cmdLouder.Image = CType(resources.GetObject("cmdLouder.Image"), System.Drawing.Image)
        Me.cmdLouder.Location = New System.Drawing.Point(236, 19)
        Me.cmdLouder.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdLouder.Name = "cmdLouder"
        Me.cmdLouder.Size = New System.Drawing.Size(32, 32)
        Me.cmdLouder.TabIndex = 89
        Me.cmdLouder.UseVisualStyleBackColor = True
        '
        'cmdStopSec
        '
        Me.cmdStopSec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStopSec.Image = CType(resources.GetObject("cmdStopSec.Image"), System.Drawing.Image)
        Me.cmdStopSec.Location = New System.Drawing.Point(206, 19)
        Me.cmdStopSec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdStopSec.Name = "cmdStopSec"
        Me.cmdStopSec.Size = New System.Drawing.Size(32, 32)
        Me.cmdStopSec.TabIndex = 88
        Me.cmdStopSec.UseVisualStyleBackColor = True
        '
        'cmdCycle
        '
        Me.cmdCycle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCycle.Image = CType(resources.GetObject("cmdCycle.Image"), System.Drawing.Image)
        Me.cmdCycle.Location = New System.Drawing.Point(175, 19)
        Me.cmdCycle.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCycle.Name = "cmdCycle"
        Me.cmdCycle.Size = New System.Drawing.Size(32, 32)
        Me.cmdCycle.TabIndex = 87
        Me.cmdCycle.UseVisualStyleBackColor = True
        '
        'cmdPlaySec
        '
        Me.cmdPlaySec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlaySec.Image = CType(resources.GetObject("cmdPlaySec.Image"), System.Drawing.Image)
        Me.cmdPlaySec.Location = New System.Drawing.Point(144, 19)
        Me.cmdPlaySec.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdPlaySec.Name = "cmdPlaySec"
        Me.cmdPlaySec.Size = New System.Drawing.Size(32, 32)
        Me.cmdPlaySec.TabIndex = 86
        Me.cmdPlaySec.UseVisualStyleBackColor = True
        '
        'cmdSofter
        '
        Me.cmdSofter.Image = CType(resources.GetObject("cmdSofter.Image"), System.Drawing.Image)
        Me.cmdSofter.Location = New System.Drawing.Point(268, 19)
        Me.cmdSofter.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdSofter.Name = "cmdSofter"
        Me.cmdSofter.Size = New System.Drawing.Size(32, 32)
        Me.cmdSofter.TabIndex = 85
        Me.cmdSofter.UseVisualStyleBackColor = True
        '
        'SSTabModule
        '
        Me.SSTabModule.Controls.Add(Me.TabCFSAudio)
        Me.SSTabModule.Controls.Add(Me.TabPOAO)
        Me.SSTabModule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTabModule.Location = New System.Drawing.Point(255, 12)
        Me.SSTabModule.Margin = New System.Windows.Forms.Padding(2)
        Me.SSTabModule.Name = "SSTabModule"
        Me.SSTabModule.SelectedIndex = 0
        Me.SSTabModule.Size = New System.Drawing.Size(270, 290)
        Me.SSTabModule.TabIndex = 25
        '
        'TabCFSAudio
        '
        Me.TabCFSAudio.BackColor = System.Drawing.SystemColors.Control
        Me.TabCFSAudio.Controls.Add(Me.lblPlayMode)
        Me.TabCFSAudio.Controls.Add(Me.cboPlayModeCFS)
        Me.TabCFSAudio.Controls.Add(Me.lblSectionCFS)
        Me.TabCFSAudio.Controls.Add(Me.txtSectionCFS)
        Me.TabCFSAudio.Controls.Add(Me.txtTimeoutAudio)
        Me.TabCFSAudio.Controls.Add(Me.cmdUpdateCFSAudio)
        Me.TabCFSAudio.Controls.Add(Me.cmdRestoreCFSAudio)
        Me.TabCFSAudio.Controls.Add(Me.Label8)
        Me.TabCFSAudio.Controls.Add(Me.lblTimeoutCFS)
        Me.TabCFSAudio.Location = New System.Drawing.Point(4, 23)
        Me.TabCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.TabCFSAudio.Name = "TabCFSAudio"
        Me.TabCFSAudio.Size = New System.Drawing.Size(262, 263)
        Me.TabCFSAudio.TabIndex = 3
        Me.TabCFSAudio.Text = "Comm. Fail Safe"
        '
        'lblPlayMode
        '
        Me.lblPlayMode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayMode.Location = New System.Drawing.Point(59, 51)
        Me.lblPlayMode.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlayMode.Name = "lblPlayMode"
        Me.lblPlayMode.Size = New System.Drawing.Size(69, 15)
        Me.lblPlayMode.TabIndex = 98
        Me.lblPlayMode.Text = "Play Mode :"
        Me.lblPlayMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlayModeCFS
        '
        Me.cboPlayModeCFS.FormattingEnabled = True
        Me.cboPlayModeCFS.Items.AddRange(New Object() {"Stop", "Direct", "Cycle"})
        Me.cboPlayModeCFS.Location = New System.Drawing.Point(129, 47)
        Me.cboPlayModeCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.cboPlayModeCFS.Name = "cboPlayModeCFS"
        Me.cboPlayModeCFS.Size = New System.Drawing.Size(89, 22)
        Me.cboPlayModeCFS.TabIndex = 97
        '
        'lblSectionCFS
        '
        Me.lblSectionCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSectionCFS.Location = New System.Drawing.Point(74, 85)
        Me.lblSectionCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSectionCFS.Name = "lblSectionCFS"
        Me.lblSectionCFS.Size = New System.Drawing.Size(54, 15)
        Me.lblSectionCFS.TabIndex = 93
        Me.lblSectionCFS.Text = "Section :"
        Me.lblSectionCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSectionCFS
        '
        Me.txtSectionCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionCFS.Location = New System.Drawing.Point(129, 82)
        Me.txtSectionCFS.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSectionCFS.Name = "txtSectionCFS"
        Me.txtSectionCFS.Size = New System.Drawing.Size(54, 21)
        Me.txtSectionCFS.TabIndex = 92
        '
        'txtTimeoutAudio
        '
        Me.txtTimeoutAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeoutAudio.Location = New System.Drawing.Point(129, 116)
        Me.txtTimeoutAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutAudio.Name = "txtTimeoutAudio"
        Me.txtTimeoutAudio.Size = New System.Drawing.Size(54, 21)
        Me.txtTimeoutAudio.TabIndex = 58
        '
        'cmdUpdateCFSAudio
        '
        Me.cmdUpdateCFSAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateCFSAudio.Location = New System.Drawing.Point(152, 170)
        Me.cmdUpdateCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateCFSAudio.Name = "cmdUpdateCFSAudio"
        Me.cmdUpdateCFSAudio.Size = New System.Drawing.Size(61, 28)
        Me.cmdUpdateCFSAudio.TabIndex = 61
        Me.cmdUpdateCFSAudio.Text = "Update"
        Me.cmdUpdateCFSAudio.UseVisualStyleBackColor = True
        '
        'cmdRestoreCFSAudio
        '
        Me.cmdRestoreCFSAudio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestoreCFSAudio.Location = New System.Drawing.Point(52, 170)
        Me.cmdRestoreCFSAudio.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestoreCFSAudio.Name = "cmdRestoreCFSAudio"
        Me.cmdRestoreCFSAudio.Size = New System.Drawing.Size(61, 28)
        Me.cmdRestoreCFSAudio.TabIndex = 60
        Me.cmdRestoreCFSAudio.Text = "Restore"
        Me.cmdRestoreCFSAudio.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(184, 119)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 15)
        Me.Label8.TabIndex = 59
        Me.Label8.Text = "sec"
        '
        'lblTimeoutCFS
        '
        Me.lblTimeoutCFS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutCFS.Location = New System.Drawing.Point(19, 119)
        Me.lblTimeoutCFS.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutCFS.Name = "lblTimeoutCFS"
        Me.lblTimeoutCFS.Size = New System.Drawing.Size(109, 15)
        Me.lblTimeoutCFS.TabIndex = 57
        Me.lblTimeoutCFS.Text = "Timeout Settings :"
        Me.lblTimeoutCFS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPOAO
        '
        Me.TabPOAO.BackColor = System.Drawing.SystemColors.Control
        Me.TabPOAO.Controls.Add(Me.lblPlayModePOAO)
        Me.TabPOAO.Controls.Add(Me.cboPlayModePOAO)
        Me.TabPOAO.Controls.Add(Me.lblSectionPOAO)
        Me.TabPOAO.Controls.Add(Me.txtSectionPOAO)
        Me.TabPOAO.Controls.Add(Me.cmdUpdatePOAO)
        Me.TabPOAO.Controls.Add(Me.cmdRestorePOAO)
        Me.TabPOAO.Location = New System.Drawing.Point(4, 23)
        Me.TabPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPOAO.Name = "TabPOAO"
        Me.TabPOAO.Size = New System.Drawing.Size(262, 263)
        Me.TabPOAO.TabIndex = 4
        Me.TabPOAO.Text = "Power On Audio Output"
        '
        'lblPlayModePOAO
        '
        Me.lblPlayModePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayModePOAO.Location = New System.Drawing.Point(57, 60)
        Me.lblPlayModePOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPlayModePOAO.Name = "lblPlayModePOAO"
        Me.lblPlayModePOAO.Size = New System.Drawing.Size(69, 15)
        Me.lblPlayModePOAO.TabIndex = 105
        Me.lblPlayModePOAO.Text = "Play Mode :"
        Me.lblPlayModePOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboPlayModePOAO
        '
        Me.cboPlayModePOAO.FormattingEnabled = True
        Me.cboPlayModePOAO.Items.AddRange(New Object() {"Stop", "Direct", "Cycle"})
        Me.cboPlayModePOAO.Location = New System.Drawing.Point(127, 56)
        Me.cboPlayModePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cboPlayModePOAO.Name = "cboPlayModePOAO"
        Me.cboPlayModePOAO.Size = New System.Drawing.Size(89, 22)
        Me.cboPlayModePOAO.TabIndex = 104
        '
        'lblSectionPOAO
        '
        Me.lblSectionPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSectionPOAO.Location = New System.Drawing.Point(72, 101)
        Me.lblSectionPOAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblSectionPOAO.Name = "lblSectionPOAO"
        Me.lblSectionPOAO.Size = New System.Drawing.Size(54, 15)
        Me.lblSectionPOAO.TabIndex = 103
        Me.lblSectionPOAO.Text = "Section :"
        Me.lblSectionPOAO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSectionPOAO
        '
        Me.txtSectionPOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSectionPOAO.Location = New System.Drawing.Point(127, 98)
        Me.txtSectionPOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSectionPOAO.Name = "txtSectionPOAO"
        Me.txtSectionPOAO.Size = New System.Drawing.Size(54, 21)
        Me.txtSectionPOAO.TabIndex = 102
        '
        'cmdUpdatePOAO
        '
        Me.cmdUpdatePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePOAO.Location = New System.Drawing.Point(152, 170)
        Me.cmdUpdatePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdatePOAO.Name = "cmdUpdatePOAO"
        Me.cmdUpdatePOAO.Size = New System.Drawing.Size(61, 28)
        Me.cmdUpdatePOAO.TabIndex = 101
        Me.cmdUpdatePOAO.Text = "Update"
        Me.cmdUpdatePOAO.UseVisualStyleBackColor = True
        '
        'cmdRestorePOAO
        '
        Me.cmdRestorePOAO.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestorePOAO.Location = New System.Drawing.Point(52, 170)
        Me.cmdRestorePOAO.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRestorePOAO.Name = "cmdRestorePOAO"
        Me.cmdRestorePOAO.Size = New System.Drawing.Size(61, 28)
        Me.cmdRestorePOAO.TabIndex = 100
        Me.cmdRestorePOAO.Text = "Restore"
        Me.cmdRestorePOAO.UseVisualStyleBackColor = True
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
        Me.grpARModules.TabIndex = 1
        Me.grpARModules.TabStop = False
        Me.grpARModules.Text = " 3030 Modbus "
        '
        'txtDataBit
        '
        Me.txtDataBit.Enabled = False
        Me.txtDataBit.Location = New System.Drawing.Point(88, 103)
        Me.txtDataBit.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDataBit.Name = "txtDataBit"
        Me.txtDataBit.Size = New System.Drawing.Size(114, 21)
        Me.txtDataBit.TabIndex = 7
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
        Me.cmdUp.TabIndex = 3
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
        Me.cmdDown.TabIndex = 4
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'txtDec
        '
        Me.txtDec.Location = New System.Drawing.Point(160, 20)
        Me.txtDec.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDec.MaxLength = 3
        Me.txtDec.Name = "txtDec"
        Me.txtDec.Size = New System.Drawing.Size(41, 21)
        Me.txtDec.TabIndex = 2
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
        Me.txtCSEnable.TabIndex = 13
        '
        'txtCSFlag
        '
        Me.txtCSFlag.Enabled = False
        Me.txtCSFlag.Location = New System.Drawing.Point(26, 230)
        Me.txtCSFlag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtCSFlag.Name = "txtCSFlag"
        Me.txtCSFlag.Size = New System.Drawing.Size(176, 21)
        Me.txtCSFlag.TabIndex = 12
        '
        'cmdUpdateModuleCommParameter
        '
        Me.cmdUpdateModuleCommParameter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdateModuleCommParameter.Location = New System.Drawing.Point(142, 185)
        Me.cmdUpdateModuleCommParameter.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdUpdateModuleCommParameter.Name = "cmdUpdateModuleCommParameter"
        Me.cmdUpdateModuleCommParameter.Size = New System.Drawing.Size(60, 28)
        Me.cmdUpdateModuleCommParameter.TabIndex = 11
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
        Me.txtVer.TabIndex = 10
        '
        'cboProtocol
        '
        Me.cboProtocol.FormattingEnabled = True
        Me.cboProtocol.Items.AddRange(New Object() {"Modbus-RTU", "Modbus-ASCII"})
        Me.cboProtocol.Location = New System.Drawing.Point(88, 158)
        Me.cboProtocol.Margin = New System.Windows.Forms.Padding(2)
        Me.cboProtocol.Name = "cboProtocol"
        Me.cboProtocol.Size = New System.Drawing.Size(114, 23)
        Me.cboProtocol.TabIndex = 9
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
        Me.cboStopBits.TabIndex = 8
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
        Me.cboParity.TabIndex = 6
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
        Me.cboBaudRate.TabIndex = 5
        '
        'lblDec
        '
        Me.lblDec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDec.Location = New System.Drawing.Point(132, 23)
        Me.lblDec.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDec.Name = "lblDec"
        Me.lblDec.Size = New System.Drawing.Size(29, 15)
        Me.lblDec.TabIndex = 20
        Me.lblDec.Text = "Dec"
        Me.lblDec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.lblHex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex.Location = New System.Drawing.Point(67, 23)
        Me.lblHex.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex.Name = "lblHex"
        Me.lblHex.Size = New System.Drawing.Size(28, 15)
        Me.lblHex.TabIndex = 18
        Me.lblHex.Text = "Hex"
        Me.lblHex.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHex
        '
        Me.txtHex.Enabled = False
        Me.txtHex.Location = New System.Drawing.Point(95, 20)
        Me.txtHex.Margin = New System.Windows.Forms.Padding(2)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(34, 21)
        Me.txtHex.TabIndex = 1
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
        'frm3030
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picModule)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm3030"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picModule.ResumeLayout(False)
        Me.grpAudio.ResumeLayout(False)
        Me.grpAudio.PerformLayout()
        Me.SSTabModule.ResumeLayout(False)
        Me.TabCFSAudio.ResumeLayout(False)
        Me.TabCFSAudio.PerformLayout()
        Me.TabPOAO.ResumeLayout(False)
        Me.TabPOAO.PerformLayout()
        Me.grpARModules.ResumeLayout(False)
        Me.grpARModules.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picModule As System.Windows.Forms.Panel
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
    Friend WithEvents SSTabModule As System.Windows.Forms.TabControl
    Friend WithEvents TabCFSAudio As System.Windows.Forms.TabPage
    Friend WithEvents lblPlayMode As System.Windows.Forms.Label
    Friend WithEvents cboPlayModeCFS As System.Windows.Forms.ComboBox
    Friend WithEvents lblSectionCFS As System.Windows.Forms.Label
    Friend WithEvents txtSectionCFS As System.Windows.Forms.TextBox
    Friend WithEvents txtTimeoutAudio As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdateCFSAudio As System.Windows.Forms.Button
    Friend WithEvents cmdRestoreCFSAudio As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblTimeoutCFS As System.Windows.Forms.Label
    Friend WithEvents TabPOAO As System.Windows.Forms.TabPage
    Friend WithEvents lblPlayModePOAO As System.Windows.Forms.Label
    Friend WithEvents cboPlayModePOAO As System.Windows.Forms.ComboBox
    Friend WithEvents lblSectionPOAO As System.Windows.Forms.Label
    Friend WithEvents txtSectionPOAO As System.Windows.Forms.TextBox
    Friend WithEvents cmdUpdatePOAO As System.Windows.Forms.Button
    Friend WithEvents cmdRestorePOAO As System.Windows.Forms.Button
    Friend WithEvents grpAudio As System.Windows.Forms.GroupBox
    Friend WithEvents lblAudioSettings As System.Windows.Forms.Label
    Friend WithEvents cmdAudioSettings As System.Windows.Forms.Button
    Friend WithEvents lblSection As System.Windows.Forms.Label
    Friend WithEvents txtSection As System.Windows.Forms.TextBox
    Friend WithEvents cmdLouder As System.Windows.Forms.Button
    Friend WithEvents cmdStopSec As System.Windows.Forms.Button
    Friend WithEvents cmdCycle As System.Windows.Forms.Button
    Friend WithEvents cmdPlaySec As System.Windows.Forms.Button
    Friend WithEvents cmdSofter As System.Windows.Forms.Button
    Friend WithEvents TimerSearch As System.Windows.Forms.Timer
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
