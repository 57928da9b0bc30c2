<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEthernet
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEthernet))
        Me.picEthernet = New System.Windows.Forms.Panel
        Me.grpEthernet3 = New System.Windows.Forms.GroupBox
        Me.cmdSearchIP = New System.Windows.Forms.Button
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.lblP3 = New System.Windows.Forms.Label
        Me.lblP2 = New System.Windows.Forms.Label
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblP1 = New System.Windows.Forms.Label
        Me.lblRx = New System.Windows.Forms.Label
        Me.lblTx = New System.Windows.Forms.Label
        Me.lblPortRx = New System.Windows.Forms.Label
        Me.txtPortRx = New System.Windows.Forms.TextBox
        Me.lblMSec3 = New System.Windows.Forms.Label
        Me.lblTimeoutConnect = New System.Windows.Forms.Label
        Me.txtTimeoutConnect = New System.Windows.Forms.TextBox
        Me.lblPortTx = New System.Windows.Forms.Label
        Me.txtPortTx = New System.Windows.Forms.TextBox
        Me.lblIP = New System.Windows.Forms.Label
        Me.txtServerIP = New System.Windows.Forms.TextBox
        Me.grpEthernet0 = New System.Windows.Forms.GroupBox
        Me.cboConnection = New System.Windows.Forms.ComboBox
        Me.grpEthernet2 = New System.Windows.Forms.GroupBox
        Me.lblHexE1 = New System.Windows.Forms.Label
        Me.lblHexE0 = New System.Windows.Forms.Label
        Me.txtStationE1 = New System.Windows.Forms.TextBox
        Me.txtStationE0 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.grpEthernet4 = New System.Windows.Forms.GroupBox
        Me.lblMSec4 = New System.Windows.Forms.Label
        Me.txtTimeoutEthernet = New System.Windows.Forms.TextBox
        Me.grpEthernet1 = New System.Windows.Forms.GroupBox
        Me.chkModbusE1 = New System.Windows.Forms.CheckBox
        Me.chkModbusE0 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picEthernet.SuspendLayout()
        Me.grpEthernet3.SuspendLayout()
        Me.grpEthernet0.SuspendLayout()
        Me.grpEthernet2.SuspendLayout()
        Me.grpEthernet4.SuspendLayout()
        Me.grpEthernet1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picEthernet
        '
        Me.picEthernet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picEthernet.Controls.Add(Me.grpEthernet3)
        Me.picEthernet.Controls.Add(Me.grpEthernet0)
        Me.picEthernet.Controls.Add(Me.grpEthernet2)
        Me.picEthernet.Controls.Add(Me.grpEthernet4)
        Me.picEthernet.Controls.Add(Me.grpEthernet1)
        Me.picEthernet.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picEthernet.Location = New System.Drawing.Point(3, 5)
        Me.picEthernet.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.picEthernet.Name = "picEthernet"
        Me.picEthernet.Size = New System.Drawing.Size(740, 585)
        Me.picEthernet.TabIndex = 19
        '
        'grpEthernet3
        '
        Me.grpEthernet3.Controls.Add(Me.cmdSearchIP)
        Me.grpEthernet3.Controls.Add(Me.txtIP4)
        Me.grpEthernet3.Controls.Add(Me.txtIP3)
        Me.grpEthernet3.Controls.Add(Me.txtIP2)
        Me.grpEthernet3.Controls.Add(Me.lblP3)
        Me.grpEthernet3.Controls.Add(Me.lblP2)
        Me.grpEthernet3.Controls.Add(Me.txtIP1)
        Me.grpEthernet3.Controls.Add(Me.lblP1)
        Me.grpEthernet3.Controls.Add(Me.lblRx)
        Me.grpEthernet3.Controls.Add(Me.lblTx)
        Me.grpEthernet3.Controls.Add(Me.lblPortRx)
        Me.grpEthernet3.Controls.Add(Me.txtPortRx)
        Me.grpEthernet3.Controls.Add(Me.lblMSec3)
        Me.grpEthernet3.Controls.Add(Me.lblTimeoutConnect)
        Me.grpEthernet3.Controls.Add(Me.txtTimeoutConnect)
        Me.grpEthernet3.Controls.Add(Me.lblPortTx)
        Me.grpEthernet3.Controls.Add(Me.txtPortTx)
        Me.grpEthernet3.Controls.Add(Me.lblIP)
        Me.grpEthernet3.Controls.Add(Me.txtServerIP)
        Me.grpEthernet3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet3.Location = New System.Drawing.Point(27, 247)
        Me.grpEthernet3.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet3.Name = "grpEthernet3"
        Me.grpEthernet3.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet3.Size = New System.Drawing.Size(279, 140)
        Me.grpEthernet3.TabIndex = 8
        Me.grpEthernet3.TabStop = False
        Me.grpEthernet3.Text = " Port "
        '
        'cmdSearchIP
        '
        Me.cmdSearchIP.Image = CType(resources.GetObject("cmdSearchIP.Image"), System.Drawing.Image)
        Me.cmdSearchIP.Location = New System.Drawing.Point(241, 19)
        Me.cmdSearchIP.Name = "cmdSearchIP"
        Me.cmdSearchIP.Size = New System.Drawing.Size(25, 25)
        Me.cmdSearchIP.TabIndex = 115
        Me.cmdSearchIP.UseVisualStyleBackColor = True
        '
        'txtIP4
        '
        Me.txtIP4.BackColor = System.Drawing.Color.White
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(211, 25)
        Me.txtIP4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(27, 14)
        Me.txtIP4.TabIndex = 12
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP3
        '
        Me.txtIP3.BackColor = System.Drawing.Color.White
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(181, 25)
        Me.txtIP3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(27, 14)
        Me.txtIP3.TabIndex = 11
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP2
        '
        Me.txtIP2.BackColor = System.Drawing.Color.White
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(150, 25)
        Me.txtIP2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(27, 14)
        Me.txtIP2.TabIndex = 10
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP3
        '
        Me.lblP3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP3.AutoSize = True
        Me.lblP3.BackColor = System.Drawing.Color.White
        Me.lblP3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP3.Location = New System.Drawing.Point(204, 27)
        Me.lblP3.Name = "lblP3"
        Me.lblP3.Size = New System.Drawing.Size(10, 14)
        Me.lblP3.TabIndex = 114
        Me.lblP3.Text = "."
        Me.lblP3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblP2
        '
        Me.lblP2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP2.AutoSize = True
        Me.lblP2.BackColor = System.Drawing.Color.White
        Me.lblP2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP2.Location = New System.Drawing.Point(174, 27)
        Me.lblP2.Name = "lblP2"
        Me.lblP2.Size = New System.Drawing.Size(10, 14)
        Me.lblP2.TabIndex = 113
        Me.lblP2.Text = "."
        Me.lblP2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtIP1
        '
        Me.txtIP1.BackColor = System.Drawing.Color.White
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(120, 25)
        Me.txtIP1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(27, 14)
        Me.txtIP1.TabIndex = 9
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblP1
        '
        Me.lblP1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblP1.AutoSize = True
        Me.lblP1.BackColor = System.Drawing.Color.White
        Me.lblP1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblP1.Location = New System.Drawing.Point(143, 27)
        Me.lblP1.Name = "lblP1"
        Me.lblP1.Size = New System.Drawing.Size(10, 14)
        Me.lblP1.TabIndex = 112
        Me.lblP1.Text = "."
        Me.lblP1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRx
        '
        Me.lblRx.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRx.Location = New System.Drawing.Point(184, 81)
        Me.lblRx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRx.Name = "lblRx"
        Me.lblRx.Size = New System.Drawing.Size(31, 18)
        Me.lblRx.TabIndex = 29
        Me.lblRx.Text = "Rx"
        Me.lblRx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTx
        '
        Me.lblTx.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTx.Location = New System.Drawing.Point(184, 53)
        Me.lblTx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTx.Name = "lblTx"
        Me.lblTx.Size = New System.Drawing.Size(59, 18)
        Me.lblTx.TabIndex = 28
        Me.lblTx.Text = "Tx/Rx"
        Me.lblTx.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPortRx
        '
        Me.lblPortRx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortRx.Location = New System.Drawing.Point(11, 81)
        Me.lblPortRx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortRx.Name = "lblPortRx"
        Me.lblPortRx.Size = New System.Drawing.Size(105, 19)
        Me.lblPortRx.TabIndex = 27
        Me.lblPortRx.Text = "通訊埠 (Port)"
        Me.lblPortRx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPortRx
        '
        Me.txtPortRx.Location = New System.Drawing.Point(119, 80)
        Me.txtPortRx.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPortRx.MaxLength = 5
        Me.txtPortRx.Name = "txtPortRx"
        Me.txtPortRx.Size = New System.Drawing.Size(60, 21)
        Me.txtPortRx.TabIndex = 14
        Me.txtPortRx.Text = "2000"
        '
        'lblMSec3
        '
        Me.lblMSec3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec3.Location = New System.Drawing.Point(184, 110)
        Me.lblMSec3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec3.Name = "lblMSec3"
        Me.lblMSec3.Size = New System.Drawing.Size(31, 18)
        Me.lblMSec3.TabIndex = 25
        Me.lblMSec3.Text = "ms"
        Me.lblMSec3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeoutConnect
        '
        Me.lblTimeoutConnect.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeoutConnect.Location = New System.Drawing.Point(11, 110)
        Me.lblTimeoutConnect.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblTimeoutConnect.Name = "lblTimeoutConnect"
        Me.lblTimeoutConnect.Size = New System.Drawing.Size(105, 19)
        Me.lblTimeoutConnect.TabIndex = 24
        Me.lblTimeoutConnect.Text = "Connect Timeout"
        Me.lblTimeoutConnect.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTimeoutConnect
        '
        Me.txtTimeoutConnect.Location = New System.Drawing.Point(119, 109)
        Me.txtTimeoutConnect.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutConnect.MaxLength = 4
        Me.txtTimeoutConnect.Name = "txtTimeoutConnect"
        Me.txtTimeoutConnect.Size = New System.Drawing.Size(60, 21)
        Me.txtTimeoutConnect.TabIndex = 15
        Me.txtTimeoutConnect.Text = "3000"
        Me.ToolTip1.SetToolTip(Me.txtTimeoutConnect, "500 ~ 9999")
        '
        'lblPortTx
        '
        Me.lblPortTx.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortTx.Location = New System.Drawing.Point(11, 53)
        Me.lblPortTx.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblPortTx.Name = "lblPortTx"
        Me.lblPortTx.Size = New System.Drawing.Size(105, 19)
        Me.lblPortTx.TabIndex = 22
        Me.lblPortTx.Text = "通訊埠 (Port)"
        Me.lblPortTx.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPortTx
        '
        Me.txtPortTx.Location = New System.Drawing.Point(119, 52)
        Me.txtPortTx.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPortTx.MaxLength = 5
        Me.txtPortTx.Name = "txtPortTx"
        Me.txtPortTx.Size = New System.Drawing.Size(60, 21)
        Me.txtPortTx.TabIndex = 13
        Me.txtPortTx.Text = "502"
        '
        'lblIP
        '
        Me.lblIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.Location = New System.Drawing.Point(11, 22)
        Me.lblIP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(105, 20)
        Me.lblIP.TabIndex = 8
        Me.lblIP.Text = "IP Address"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtServerIP
        '
        Me.txtServerIP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServerIP.Location = New System.Drawing.Point(119, 22)
        Me.txtServerIP.Margin = New System.Windows.Forms.Padding(2)
        Me.txtServerIP.MaxLength = 0
        Me.txtServerIP.Name = "txtServerIP"
        Me.txtServerIP.Size = New System.Drawing.Size(120, 20)
        Me.txtServerIP.TabIndex = 100
        Me.txtServerIP.TabStop = False
        '
        'grpEthernet0
        '
        Me.grpEthernet0.Controls.Add(Me.cboConnection)
        Me.grpEthernet0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet0.Location = New System.Drawing.Point(27, 22)
        Me.grpEthernet0.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet0.Name = "grpEthernet0"
        Me.grpEthernet0.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet0.Size = New System.Drawing.Size(279, 60)
        Me.grpEthernet0.TabIndex = 0
        Me.grpEthernet0.TabStop = False
        Me.grpEthernet0.Text = " Connection "
        '
        'cboConnection
        '
        Me.cboConnection.FormattingEnabled = True
        Me.cboConnection.Items.AddRange(New Object() {"Modbus TCP/IP", "Modbus UDP/IP", "Modbus RTU Over TCP/IP", "Modbus RTU Over UDP/IP"})
        Me.cboConnection.Location = New System.Drawing.Point(24, 23)
        Me.cboConnection.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboConnection.Name = "cboConnection"
        Me.cboConnection.Size = New System.Drawing.Size(231, 23)
        Me.cboConnection.TabIndex = 1
        Me.cboConnection.Text = "Modbus TCP/IP"
        '
        'grpEthernet2
        '
        Me.grpEthernet2.Controls.Add(Me.lblHexE1)
        Me.grpEthernet2.Controls.Add(Me.lblHexE0)
        Me.grpEthernet2.Controls.Add(Me.txtStationE1)
        Me.grpEthernet2.Controls.Add(Me.txtStationE0)
        Me.grpEthernet2.Controls.Add(Me.Label13)
        Me.grpEthernet2.Controls.Add(Me.Label14)
        Me.grpEthernet2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet2.Location = New System.Drawing.Point(27, 157)
        Me.grpEthernet2.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet2.Name = "grpEthernet2"
        Me.grpEthernet2.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet2.Size = New System.Drawing.Size(279, 80)
        Me.grpEthernet2.TabIndex = 5
        Me.grpEthernet2.TabStop = False
        Me.grpEthernet2.Text = " Station ID (0~255) "
        '
        'lblHexE1
        '
        Me.lblHexE1.AutoSize = True
        Me.lblHexE1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexE1.Location = New System.Drawing.Point(151, 53)
        Me.lblHexE1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexE1.Name = "lblHexE1"
        Me.lblHexE1.Size = New System.Drawing.Size(59, 15)
        Me.lblHexE1.TabIndex = 19
        Me.lblHexE1.Text = "(Hex : 05)"
        '
        'lblHexE0
        '
        Me.lblHexE0.AutoSize = True
        Me.lblHexE0.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHexE0.Location = New System.Drawing.Point(151, 27)
        Me.lblHexE0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblHexE0.Name = "lblHexE0"
        Me.lblHexE0.Size = New System.Drawing.Size(59, 15)
        Me.lblHexE0.TabIndex = 18
        Me.lblHexE0.Text = "(Hex : 00)"
        '
        'txtStationE1
        '
        Me.txtStationE1.Location = New System.Drawing.Point(93, 50)
        Me.txtStationE1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStationE1.MaxLength = 3
        Me.txtStationE1.Name = "txtStationE1"
        Me.txtStationE1.Size = New System.Drawing.Size(47, 21)
        Me.txtStationE1.TabIndex = 7
        Me.txtStationE1.Text = "10"
        '
        'txtStationE0
        '
        Me.txtStationE0.Location = New System.Drawing.Point(93, 24)
        Me.txtStationE0.Margin = New System.Windows.Forms.Padding(2)
        Me.txtStationE0.MaxLength = 3
        Me.txtStationE0.Name = "txtStationE0"
        Me.txtStationE0.Size = New System.Drawing.Size(47, 21)
        Me.txtStationE0.TabIndex = 6
        Me.txtStationE0.Text = "0"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(49, 51)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 19)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "To"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(49, 25)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 19)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "From"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpEthernet4
        '
        Me.grpEthernet4.Controls.Add(Me.lblMSec4)
        Me.grpEthernet4.Controls.Add(Me.txtTimeoutEthernet)
        Me.grpEthernet4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet4.Location = New System.Drawing.Point(27, 397)
        Me.grpEthernet4.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet4.Name = "grpEthernet4"
        Me.grpEthernet4.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet4.Size = New System.Drawing.Size(279, 55)
        Me.grpEthernet4.TabIndex = 16
        Me.grpEthernet4.TabStop = False
        Me.grpEthernet4.Text = " Response Timeout "
        '
        'lblMSec4
        '
        Me.lblMSec4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSec4.Location = New System.Drawing.Point(142, 23)
        Me.lblMSec4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMSec4.Name = "lblMSec4"
        Me.lblMSec4.Size = New System.Drawing.Size(58, 19)
        Me.lblMSec4.TabIndex = 20
        Me.lblMSec4.Text = "ms"
        '
        'txtTimeoutEthernet
        '
        Me.txtTimeoutEthernet.Location = New System.Drawing.Point(77, 22)
        Me.txtTimeoutEthernet.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTimeoutEthernet.MaxLength = 4
        Me.txtTimeoutEthernet.Name = "txtTimeoutEthernet"
        Me.txtTimeoutEthernet.Size = New System.Drawing.Size(60, 21)
        Me.txtTimeoutEthernet.TabIndex = 17
        Me.txtTimeoutEthernet.Text = "250"
        Me.ToolTip1.SetToolTip(Me.txtTimeoutEthernet, "100 ~ 9999")
        '
        'grpEthernet1
        '
        Me.grpEthernet1.Controls.Add(Me.chkModbusE1)
        Me.grpEthernet1.Controls.Add(Me.chkModbusE0)
        Me.grpEthernet1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEthernet1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.grpEthernet1.Location = New System.Drawing.Point(27, 92)
        Me.grpEthernet1.Margin = New System.Windows.Forms.Padding(2)
        Me.grpEthernet1.Name = "grpEthernet1"
        Me.grpEthernet1.Padding = New System.Windows.Forms.Padding(2)
        Me.grpEthernet1.Size = New System.Drawing.Size(279, 55)
        Me.grpEthernet1.TabIndex = 2
        Me.grpEthernet1.TabStop = False
        Me.grpEthernet1.Text = " Modbus "
        '
        'chkModbusE1
        '
        Me.chkModbusE1.AutoSize = True
        Me.chkModbusE1.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.chkModbusE1.Location = New System.Drawing.Point(154, 23)
        Me.chkModbusE1.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbusE1.Name = "chkModbusE1"
        Me.chkModbusE1.Size = New System.Drawing.Size(56, 19)
        Me.chkModbusE1.TabIndex = 4
        Me.chkModbusE1.Text = "ASCII"
        Me.chkModbusE1.UseVisualStyleBackColor = True
        '
        'chkModbusE0
        '
        Me.chkModbusE0.AutoSize = True
        Me.chkModbusE0.Checked = True
        Me.chkModbusE0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkModbusE0.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.chkModbusE0.Location = New System.Drawing.Point(59, 23)
        Me.chkModbusE0.Margin = New System.Windows.Forms.Padding(2)
        Me.chkModbusE0.Name = "chkModbusE0"
        Me.chkModbusE0.Size = New System.Drawing.Size(51, 19)
        Me.chkModbusE0.TabIndex = 3
        Me.chkModbusE0.Text = "RTU"
        Me.chkModbusE0.UseVisualStyleBackColor = True
        '
        'frmEthernet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 614)
        Me.ControlBox = False
        Me.Controls.Add(Me.picEthernet)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(200, -25)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEthernet"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.picEthernet.ResumeLayout(False)
        Me.grpEthernet3.ResumeLayout(False)
        Me.grpEthernet3.PerformLayout()
        Me.grpEthernet0.ResumeLayout(False)
        Me.grpEthernet2.ResumeLayout(False)
        Me.grpEthernet2.PerformLayout()
        Me.grpEthernet4.ResumeLayout(False)
        Me.grpEthernet4.PerformLayout()
        Me.grpEthernet1.ResumeLayout(False)
        Me.grpEthernet1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picEthernet As System.Windows.Forms.Panel
    Friend WithEvents grpEthernet3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents lblP3 As System.Windows.Forms.Label
    Friend WithEvents lblP2 As System.Windows.Forms.Label
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents lblRx As System.Windows.Forms.Label
    Friend WithEvents lblTx As System.Windows.Forms.Label
    Friend WithEvents lblPortRx As System.Windows.Forms.Label
    Friend WithEvents txtPortRx As System.Windows.Forms.TextBox
    Friend WithEvents lblMSec3 As System.Windows.Forms.Label
    Friend WithEvents lblTimeoutConnect As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutConnect As System.Windows.Forms.TextBox
    Friend WithEvents lblPortTx As System.Windows.Forms.Label
    Friend WithEvents txtPortTx As System.Windows.Forms.TextBox
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtServerIP As System.Windows.Forms.TextBox
    Friend WithEvents grpEthernet0 As System.Windows.Forms.GroupBox
    Friend WithEvents cboConnection As System.Windows.Forms.ComboBox
    Friend WithEvents grpEthernet2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHexE1 As System.Windows.Forms.Label
    Friend WithEvents lblHexE0 As System.Windows.Forms.Label
    Friend WithEvents txtStationE1 As System.Windows.Forms.TextBox
    Friend WithEvents txtStationE0 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grpEthernet4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMSec4 As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutEthernet As System.Windows.Forms.TextBox
    Friend WithEvents grpEthernet1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkModbusE1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkModbusE0 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdSearchIP As System.Windows.Forms.Button
#End Region
End Class
