<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCOM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCOM))
        Me.picCOM = New System.Windows.Forms.Panel
        Me.grpTimeout = New System.Windows.Forms.GroupBox
        Me.lblMSec1 = New System.Windows.Forms.Label
        Me.txtTimeout = New System.Windows.Forms.TextBox
        Me.grpBaudRate = New System.Windows.Forms.GroupBox
        Me.chkBaudRate15 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate14 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate13 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate12 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate11 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate10 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate9 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate8 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate7 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate6 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate5 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate4 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate3 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate2 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate1 = New System.Windows.Forms.CheckBox
        Me.chkBaudRate0 = New System.Windows.Forms.CheckBox
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.radSettings5 = New System.Windows.Forms.RadioButton
        Me.radSettings4 = New System.Windows.Forms.RadioButton
        Me.radSettings3 = New System.Windows.Forms.RadioButton
        Me.radSettings2 = New System.Windows.Forms.RadioButton
        Me.radSettings1 = New System.Windows.Forms.RadioButton
        Me.radSettings0 = New System.Windows.Forms.RadioButton
        Me.grpStationNo = New System.Windows.Forms.GroupBox
        Me.lblHex1 = New System.Windows.Forms.Label
        Me.lblHex0 = New System.Windows.Forms.Label
        Me.txtStation1 = New System.Windows.Forms.TextBox
        Me.txtStation0 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.grpModbus = New System.Windows.Forms.GroupBox
        Me.chkModbus1 = New System.Windows.Forms.CheckBox
        Me.chkModbus0 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picCOM.SuspendLayout()
        Me.grpTimeout.SuspendLayout()
        Me.grpBaudRate.SuspendLayout()
        Me.grpSettings.SuspendLayout()
        Me.grpStationNo.SuspendLayout()
        Me.grpModbus.SuspendLayout()
        Me.SuspendLayout()
        '
        'picCOM
        '
        Me.picCOM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCOM.Controls.Add(Me.grpTimeout)
        Me.picCOM.Controls.Add(Me.grpBaudRate)
        Me.picCOM.Controls.Add(Me.grpSettings)
        Me.picCOM.Controls.Add(Me.grpStationNo)
        Me.picCOM.Controls.Add(Me.grpModbus)
        Me.picCOM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picCOM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picCOM.Location = New System.Drawing.Point(3, 5)
        Me.picCOM.Margin = New System.Windows.Forms.Padding(2)
        Me.picCOM.Name = "picCOM"
        Me.picCOM.Size = New System.Drawing.Size(740, 585)
        Me.picCOM.TabIndex = 15
        '
        'grpTimeout
        '
        Me.grpTimeout.Controls.Add(Me.lblMSec1)
        Me.grpTimeout.Controls.Add(Me.txtTimeout)
        Me.grpTimeout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimeout.Location = New System.Drawing.Point(27, 299)
        Me.grpTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.grpTimeout.Name = "grpTimeout"
        Me.grpTimeout.Padding = New System.Windows.Forms.Padding(2)
        Me.grpTimeout.Size = New System.Drawing.Size(237, 69)
        Me.grpTimeout.TabIndex = 22
        Me.grpTimeout.TabStop = False
        Me.grpTimeout.Text = " Response Timeout "
        '
        'lblMSec1
        '
        Me.lblMSec1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec1.Location = New System.Drawing.Point(119, 31)
        Me.lblMSec1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec1.Name = "lblMSec1"
        Me.lblMSec1.Size = New System.Drawing.Size(58, 19)
        Me.lblMSec1.TabIndex = 20
        Me.lblMSec1.Text = "ms"
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(52, 28)
        Me.txtTimeout.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeout.MaxLength = 4
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(60, 21)
        Me.txtTimeout.TabIndex = 19
        Me.txtTimeout.Text = "250"
        Me.ToolTip1.SetToolTip(Me.txtTimeout, "0 ~ 9999")
        '
        'grpBaudRate
        '
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate15)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate14)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate13)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate12)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate11)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate10)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate9)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate8)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate7)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate6)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate5)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate4)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate3)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate2)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate1)
        Me.grpBaudRate.Controls.Add(Me.chkBaudRate0)
        Me.grpBaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBaudRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpBaudRate.Location = New System.Drawing.Point(275, 22)
        Me.grpBaudRate.Margin = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Name = "grpBaudRate"
        Me.grpBaudRate.Padding = New System.Windows.Forms.Padding(2)
        Me.grpBaudRate.Size = New System.Drawing.Size(237, 271)
        Me.grpBaudRate.TabIndex = 21
        Me.grpBaudRate.TabStop = False
        Me.grpBaudRate.Text = " Baud Rate (bps) "
        '
        'chkBaudRate15
        '
        Me.chkBaudRate15.AutoSize = True
        Me.chkBaudRate15.Location = New System.Drawing.Point(219, 164)
        Me.chkBaudRate15.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate15.Name = "chkBaudRate15"
        Me.chkBaudRate15.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate15.TabIndex = 15
        Me.chkBaudRate15.Text = "4500000"
        Me.chkBaudRate15.UseVisualStyleBackColor = True
        Me.chkBaudRate15.Visible = False
        '
        'chkBaudRate14
        '
        Me.chkBaudRate14.AutoSize = True
        Me.chkBaudRate14.Location = New System.Drawing.Point(219, 128)
        Me.chkBaudRate14.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate14.Name = "chkBaudRate14"
        Me.chkBaudRate14.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate14.TabIndex = 14
        Me.chkBaudRate14.Text = "3686400"
        Me.chkBaudRate14.UseVisualStyleBackColor = True
        Me.chkBaudRate14.Visible = False
        '
        'chkBaudRate13
        '
        Me.chkBaudRate13.AutoSize = True
        Me.chkBaudRate13.Location = New System.Drawing.Point(219, 91)
        Me.chkBaudRate13.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate13.Name = "chkBaudRate13"
        Me.chkBaudRate13.Size = New System.Drawing.Size(75, 19)
        Me.chkBaudRate13.TabIndex = 13
        Me.chkBaudRate13.Text = "1843200"
        Me.chkBaudRate13.UseVisualStyleBackColor = True
        Me.chkBaudRate13.Visible = False
        '
        'chkBaudRate12
        '
        Me.chkBaudRate12.AutoSize = True
        Me.chkBaudRate12.Location = New System.Drawing.Point(131, 194)
        Me.chkBaudRate12.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate12.Name = "chkBaudRate12"
        Me.chkBaudRate12.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate12.TabIndex = 12
        Me.chkBaudRate12.Text = "921600"
        Me.chkBaudRate12.UseVisualStyleBackColor = True
        '
        'chkBaudRate11
        '
        Me.chkBaudRate11.AutoSize = True
        Me.chkBaudRate11.Location = New System.Drawing.Point(131, 161)
        Me.chkBaudRate11.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate11.Name = "chkBaudRate11"
        Me.chkBaudRate11.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate11.TabIndex = 11
        Me.chkBaudRate11.Text = "460800"
        Me.chkBaudRate11.UseVisualStyleBackColor = True
        '
        'chkBaudRate10
        '
        Me.chkBaudRate10.AutoSize = True
        Me.chkBaudRate10.Location = New System.Drawing.Point(131, 129)
        Me.chkBaudRate10.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate10.Name = "chkBaudRate10"
        Me.chkBaudRate10.Size = New System.Drawing.Size(68, 19)
        Me.chkBaudRate10.TabIndex = 10
        Me.chkBaudRate10.Text = "230400"
        Me.chkBaudRate10.UseVisualStyleBackColor = True
        '
        'chkBaudRate9
        '
        Me.chkBaudRate9.AutoSize = True
        Me.chkBaudRate9.Location = New System.Drawing.Point(131, 96)
        Me.chkBaudRate9.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate9.Name = "chkBaudRate9"
        Me.chkBaudRate9.Size = New System.Drawing.Size(67, 19)
        Me.chkBaudRate9.TabIndex = 9
        Me.chkBaudRate9.Text = "115200"
        Me.chkBaudRate9.UseVisualStyleBackColor = True
        '
        'chkBaudRate8
        '
        Me.chkBaudRate8.AutoSize = True
        Me.chkBaudRate8.Location = New System.Drawing.Point(131, 64)
        Me.chkBaudRate8.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate8.Name = "chkBaudRate8"
        Me.chkBaudRate8.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate8.TabIndex = 8
        Me.chkBaudRate8.Text = "57600"
        Me.chkBaudRate8.UseVisualStyleBackColor = True
        '
        'chkBaudRate7
        '
        Me.chkBaudRate7.AutoSize = True
        Me.chkBaudRate7.Location = New System.Drawing.Point(131, 31)
        Me.chkBaudRate7.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate7.Name = "chkBaudRate7"
        Me.chkBaudRate7.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate7.TabIndex = 7
        Me.chkBaudRate7.Text = "38400"
        Me.chkBaudRate7.UseVisualStyleBackColor = True
        '
        'chkBaudRate6
        '
        Me.chkBaudRate6.AutoSize = True
        Me.chkBaudRate6.Location = New System.Drawing.Point(30, 226)
        Me.chkBaudRate6.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate6.Name = "chkBaudRate6"
        Me.chkBaudRate6.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate6.TabIndex = 6
        Me.chkBaudRate6.Text = "28800"
        Me.chkBaudRate6.UseVisualStyleBackColor = True
        '
        'chkBaudRate5
        '
        Me.chkBaudRate5.AutoSize = True
        Me.chkBaudRate5.Location = New System.Drawing.Point(30, 194)
        Me.chkBaudRate5.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate5.Name = "chkBaudRate5"
        Me.chkBaudRate5.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate5.TabIndex = 5
        Me.chkBaudRate5.Text = "19200"
        Me.chkBaudRate5.UseVisualStyleBackColor = True
        '
        'chkBaudRate4
        '
        Me.chkBaudRate4.AutoSize = True
        Me.chkBaudRate4.Location = New System.Drawing.Point(30, 161)
        Me.chkBaudRate4.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate4.Name = "chkBaudRate4"
        Me.chkBaudRate4.Size = New System.Drawing.Size(61, 19)
        Me.chkBaudRate4.TabIndex = 4
        Me.chkBaudRate4.Text = "14400"
        Me.chkBaudRate4.UseVisualStyleBackColor = True
        '
        'chkBaudRate3
        '
        Me.chkBaudRate3.AutoSize = True
        Me.chkBaudRate3.Location = New System.Drawing.Point(30, 129)
        Me.chkBaudRate3.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate3.Name = "chkBaudRate3"
        Me.chkBaudRate3.Size = New System.Drawing.Size(86, 19)
        Me.chkBaudRate3.TabIndex = 3
        Me.chkBaudRate3.Text = "9600 (Init*)"
        Me.chkBaudRate3.UseVisualStyleBackColor = True
        '
        'chkBaudRate2
        '
        Me.chkBaudRate2.AutoSize = True
        Me.chkBaudRate2.Location = New System.Drawing.Point(30, 96)
        Me.chkBaudRate2.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate2.Name = "chkBaudRate2"
        Me.chkBaudRate2.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate2.TabIndex = 2
        Me.chkBaudRate2.Text = "4800"
        Me.chkBaudRate2.UseVisualStyleBackColor = True
        '
        'chkBaudRate1
        '
        Me.chkBaudRate1.AutoSize = True
        Me.chkBaudRate1.Location = New System.Drawing.Point(30, 64)
        Me.chkBaudRate1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate1.Name = "chkBaudRate1"
        Me.chkBaudRate1.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate1.TabIndex = 1
        Me.chkBaudRate1.Text = "2400"
        Me.chkBaudRate1.UseVisualStyleBackColor = True
        '
        'chkBaudRate0
        '
        Me.chkBaudRate0.AutoSize = True
        Me.chkBaudRate0.Location = New System.Drawing.Point(30, 31)
        Me.chkBaudRate0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkBaudRate0.Name = "chkBaudRate0"
        Me.chkBaudRate0.Size = New System.Drawing.Size(54, 19)
        Me.chkBaudRate0.TabIndex = 0
        Me.chkBaudRate0.Text = "1200"
        Me.chkBaudRate0.UseVisualStyleBackColor = True
        '
        'grpSettings
        '
        Me.grpSettings.Controls.Add(Me.radSettings5)
        Me.grpSettings.Controls.Add(Me.radSettings4)
        Me.grpSettings.Controls.Add(Me.radSettings3)
        Me.grpSettings.Controls.Add(Me.radSettings2)
        Me.grpSettings.Controls.Add(Me.radSettings1)
        Me.grpSettings.Controls.Add(Me.radSettings0)
        Me.grpSettings.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSettings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpSettings.Location = New System.Drawing.Point(27, 198)
        Me.grpSettings.Margin = New System.Windows.Forms.Padding(2)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Padding = New System.Windows.Forms.Padding(2)
        Me.grpSettings.Size = New System.Drawing.Size(237, 95)
        Me.grpSettings.TabIndex = 21
        Me.grpSettings.TabStop = False
        Me.grpSettings.Text = " Settings "
        '
        'radSettings5
        '
        Me.radSettings5.AutoSize = True
        Me.radSettings5.Location = New System.Drawing.Point(160, 58)
        Me.radSettings5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings5.Name = "radSettings5"
        Me.radSettings5.Size = New System.Drawing.Size(52, 19)
        Me.radSettings5.TabIndex = 17
        Me.radSettings5.Text = "o,8,2"
        Me.radSettings5.UseVisualStyleBackColor = True
        '
        'radSettings4
        '
        Me.radSettings4.AutoSize = True
        Me.radSettings4.Location = New System.Drawing.Point(91, 58)
        Me.radSettings4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings4.Name = "radSettings4"
        Me.radSettings4.Size = New System.Drawing.Size(52, 19)
        Me.radSettings4.TabIndex = 16
        Me.radSettings4.Text = "e,8,2"
        Me.radSettings4.UseVisualStyleBackColor = True
        '
        'radSettings3
        '
        Me.radSettings3.AutoSize = True
        Me.radSettings3.Location = New System.Drawing.Point(22, 58)
        Me.radSettings3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings3.Name = "radSettings3"
        Me.radSettings3.Size = New System.Drawing.Size(52, 19)
        Me.radSettings3.TabIndex = 15
        Me.radSettings3.Text = "n,8,2"
        Me.radSettings3.UseVisualStyleBackColor = True
        '
        'radSettings2
        '
        Me.radSettings2.AutoSize = True
        Me.radSettings2.Location = New System.Drawing.Point(160, 26)
        Me.radSettings2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings2.Name = "radSettings2"
        Me.radSettings2.Size = New System.Drawing.Size(52, 19)
        Me.radSettings2.TabIndex = 14
        Me.radSettings2.Text = "o,8,1"
        Me.radSettings2.UseVisualStyleBackColor = True
        '
        'radSettings1
        '
        Me.radSettings1.AutoSize = True
        Me.radSettings1.Location = New System.Drawing.Point(91, 26)
        Me.radSettings1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings1.Name = "radSettings1"
        Me.radSettings1.Size = New System.Drawing.Size(52, 19)
        Me.radSettings1.TabIndex = 13
        Me.radSettings1.Text = "e,8,1"
        Me.radSettings1.UseVisualStyleBackColor = True
        '
        'radSettings0
        '
        Me.radSettings0.AutoSize = True
        Me.radSettings0.Checked = True
        Me.radSettings0.Location = New System.Drawing.Point(22, 26)
        Me.radSettings0.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.radSettings0.Name = "radSettings0"
        Me.radSettings0.Size = New System.Drawing.Size(52, 19)
        Me.radSettings0.TabIndex = 12
        Me.radSettings0.TabStop = True
        Me.radSettings0.Text = "n,8,1"
        Me.radSettings0.UseVisualStyleBackColor = True
        '
        'grpStationNo
        '
        Me.grpStationNo.Controls.Add(Me.lblHex1)
        Me.grpStationNo.Controls.Add(Me.lblHex0)
        Me.grpStationNo.Controls.Add(Me.txtStation1)
        Me.grpStationNo.Controls.Add(Me.txtStation0)
        Me.grpStationNo.Controls.Add(Me.Label6)
        Me.grpStationNo.Controls.Add(Me.Label7)
        Me.grpStationNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStationNo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpStationNo.Location = New System.Drawing.Point(27, 91)
        Me.grpStationNo.Margin = New System.Windows.Forms.Padding(2)
        Me.grpStationNo.Name = "grpStationNo"
        Me.grpStationNo.Padding = New System.Windows.Forms.Padding(2)
        Me.grpStationNo.Size = New System.Drawing.Size(237, 100)
        Me.grpStationNo.TabIndex = 21
        Me.grpStationNo.TabStop = False
        Me.grpStationNo.Text = " Station ID (0~255) "
        '
        'lblHex1
        '
        Me.lblHex1.AutoSize = True
        Me.lblHex1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex1.Location = New System.Drawing.Point(126, 65)
        Me.lblHex1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex1.Name = "lblHex1"
        Me.lblHex1.Size = New System.Drawing.Size(59, 15)
        Me.lblHex1.TabIndex = 19
        Me.lblHex1.Text = "(Hex : 05)"
        '
        'lblHex0
        '
        Me.lblHex0.AutoSize = True
        Me.lblHex0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHex0.Location = New System.Drawing.Point(126, 32)
        Me.lblHex0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHex0.Name = "lblHex0"
        Me.lblHex0.Size = New System.Drawing.Size(59, 15)
        Me.lblHex0.TabIndex = 18
        Me.lblHex0.Text = "(Hex : 00)"
        '
        'txtStation1
        '
        Me.txtStation1.Location = New System.Drawing.Point(72, 62)
        Me.txtStation1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStation1.MaxLength = 3
        Me.txtStation1.Name = "txtStation1"
        Me.txtStation1.Size = New System.Drawing.Size(47, 21)
        Me.txtStation1.TabIndex = 17
        Me.txtStation1.Text = "10"
        '
        'txtStation0
        '
        Me.txtStation0.Location = New System.Drawing.Point(72, 29)
        Me.txtStation0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStation0.MaxLength = 3
        Me.txtStation0.Name = "txtStation0"
        Me.txtStation0.Size = New System.Drawing.Size(47, 21)
        Me.txtStation0.TabIndex = 16
        Me.txtStation0.Text = "0"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(28, 63)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 19)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "To"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(28, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 19)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpModbus
        '
        Me.grpModbus.Controls.Add(Me.chkModbus1)
        Me.grpModbus.Controls.Add(Me.chkModbus0)
        Me.grpModbus.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpModbus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpModbus.Location = New System.Drawing.Point(27, 22)
        Me.grpModbus.Margin = New System.Windows.Forms.Padding(2)
        Me.grpModbus.Name = "grpModbus"
        Me.grpModbus.Padding = New System.Windows.Forms.Padding(2)
        Me.grpModbus.Size = New System.Drawing.Size(237, 62)
        Me.grpModbus.TabIndex = 20
        Me.grpModbus.TabStop = False
        Me.grpModbus.Text = " Modbus "
        '
        'chkModbus1
        '
        Me.chkModbus1.AutoSize = True
        Me.chkModbus1.Location = New System.Drawing.Point(133, 29)
        Me.chkModbus1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbus1.Name = "chkModbus1"
        Me.chkModbus1.Size = New System.Drawing.Size(56, 19)
        Me.chkModbus1.TabIndex = 1
        Me.chkModbus1.Text = "ASCII"
        Me.chkModbus1.UseVisualStyleBackColor = True
        '
        'chkModbus0
        '
        Me.chkModbus0.AutoSize = True
        Me.chkModbus0.Checked = True
        Me.chkModbus0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModbus0.Location = New System.Drawing.Point(37, 29)
        Me.chkModbus0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbus0.Name = "chkModbus0"
        Me.chkModbus0.Size = New System.Drawing.Size(51, 19)
        Me.chkModbus0.TabIndex = 0
        Me.chkModbus0.Text = "RTU"
        Me.chkModbus0.UseVisualStyleBackColor = True
        '
        'frmCOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.picCOM)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCOM"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picCOM.ResumeLayout(False)
        Me.grpTimeout.ResumeLayout(False)
        Me.grpTimeout.PerformLayout()
        Me.grpBaudRate.ResumeLayout(False)
        Me.grpBaudRate.PerformLayout()
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.grpStationNo.ResumeLayout(False)
        Me.grpStationNo.PerformLayout()
        Me.grpModbus.ResumeLayout(False)
        Me.grpModbus.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picCOM As System.Windows.Forms.Panel
    Friend WithEvents grpTimeout As System.Windows.Forms.GroupBox
    Friend WithEvents lblMSec1 As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents grpBaudRate As System.Windows.Forms.GroupBox
    Friend WithEvents chkBaudRate15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaudRate0 As System.Windows.Forms.CheckBox
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents radSettings5 As System.Windows.Forms.RadioButton
    Friend WithEvents radSettings4 As System.Windows.Forms.RadioButton
    Friend WithEvents radSettings3 As System.Windows.Forms.RadioButton
    Friend WithEvents radSettings2 As System.Windows.Forms.RadioButton
    Friend WithEvents radSettings1 As System.Windows.Forms.RadioButton
    Friend WithEvents radSettings0 As System.Windows.Forms.RadioButton
    Friend WithEvents grpStationNo As System.Windows.Forms.GroupBox
    Friend WithEvents lblHex1 As System.Windows.Forms.Label
    Friend WithEvents lblHex0 As System.Windows.Forms.Label
    Friend WithEvents txtStation1 As System.Windows.Forms.TextBox
    Friend WithEvents txtStation0 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpModbus As System.Windows.Forms.GroupBox
    Friend WithEvents chkModbus1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkModbus0 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
