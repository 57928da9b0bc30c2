' Sets up the Ethernet page of the module settings form and opens the TCP link to the device.
' SetLayout fills the address, port and station boxes for the chosen mode, then calls SetIP, which
' enables, hides or greys those boxes according to the DHCP choice, g_flgUpdate and cboMode.
' ConnectTcpClient opens g_TcpClient while a helper thread closes it if it has not connected
' within the timeout. isInitMode reads register 223 from the device over TCP, RTU or ASCII and
' reports whether the module is ready for update.
Option Strict Off
Option Explicit On

Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Microsoft.Office.Interop.OWC11
Imports System.io
Imports System
Imports Microsoft.VisualBasic

Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    '--- ethernet tcp ---'

    Private Sub SetLayout(ByVal sMode As String)
        ' "AP" writes fixed values and locks the boxes; "Remote" shows the stored values, editable
        ' only when g_flgUpdate is True; any other string leaves the boxes unchanged, but SetIP
        ' still runs.
        Select Case sMode
            Case "AP"
                txtID.Enabled = False
                ToolTip1.SetToolTip(txtID, "")

                DhcpOption.Enabled = False
                optUseIP.Enabled = False

                DhcpOption.Checked = False
                optUseIP.Checked = True

                ' With Option Strict Off each integer is converted to text, so the box shows
                ' "192".
                txtIP1.Text = 192
                txtIP2.Text = 168
                txtIP3.Text = 1
                txtIP4.Text = 1

                txtMask1.Text = 255
                txtMask2.Text = 255
                txtMask3.Text = 255
                txtMask4.Text = 0

                txtGway1.Text = 192
                txtGway2.Text = 168
                txtGway3.Text = 1
                txtGway4.Text = 1

                txtID.Text = 1
                txtLPort.Text = 502
                txtRPort.Text = 2000

                txtLPort.Enabled = False
                txtRPort.Enabled = False
            Case "Remote"
                txtID.Enabled = g_flgUpdate
                ToolTip1.SetToolTip(txtID, "1~255")

                DhcpOption.Enabled = g_flgUpdate
                optUseIP.Enabled = g_flgUpdate

                DhcpOption.Checked = _useDhcp
                optUseIP.Checked = m_flgUseIP

                txtIP1.Text = _ip1
                txtIP2.Text = _ip2
                txtIP3.Text = _ip3
                txtIP4.Text = _ip4

                txtMask1.Text = m_iMask1
                txtMask2.Text = m_iMask2
                txtMask3.Text = m_iMask3
                txtMask4.Text = m_iMask4

                txtGway1.Text = m_iGway1
                txtGway2.Text = m_iGway2
                txtGway3.Text = m_iGway3
                txtGway4.Text = m_iGway4

                txtID.Text = _stationId
                txtLPort.Text = m_iLPort
                txtRPort.Text = m_iRPort

                txtLPort.Enabled = g_flgUpdate
                txtRPort.Enabled = g_flgUpdate
        End Select

        ' Runs last so that enabled and visible states follow the DhcpOption value set above.
        Call SetIP()
    End Sub

    ''' <summary>
    ''' Both option clicks re-run SetIP so the box states follow the new selection at once.
    ''' </summary>
    Private Sub DhcpOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DhcpOption.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' With DHCP checked, all twelve address boxes are disabled, the mask and gateway boxes are
    ''' hidden and the labels turn gray; the IP boxes are never hidden here.
    ''' </summary>
    Private Sub SetIP()
        If DhcpOption.Checked = True Then
            txtIP1.Enabled = False
            txtIP2.Enabled = False
            txtIP3.Enabled = False
            txtIP4.Enabled = False

            txtMask1.Enabled = False
            txtMask2.Enabled = False
            txtMask3.Enabled = False
            txtMask4.Enabled = False

            txtGway1.Enabled = False
            txtGway2.Enabled = False
            txtGway3.Enabled = False
            txtGway4.Enabled = False

            txtMask1.Visible = False
            txtMask2.Visible = False
            txtMask3.Visible = False
            txtMask4.Visible = False

            txtGway1.Visible = False
            txtGway2.Visible = False
            txtGway3.Visible = False
            txtGway4.Visible = False

            IpLabel1.ForeColor = Color.Gray
            IpLabel2.ForeColor = Color.Gray
            IpLabel3.ForeColor = Color.Gray

            MaskLabel1.ForeColor = Color.Gray
            MaskLabel2.ForeColor = Color.Gray
            MaskLabel3.ForeColor = Color.Gray

            GatewayLabel1.ForeColor = Color.Gray
            GatewayLabel2.ForeColor = Color.Gray
            GatewayLabel3.ForeColor = Color.Gray
        Else
            txtMask1.Visible = True
            txtMask2.Visible = True
            txtMask3.Visible = True
            txtMask4.Visible = True

            txtGway1.Visible = True
            txtGway2.Visible = True
            txtGway3.Visible = True
            txtGway4.Visible = True

            ' This reads cboMode.Text rather than a mode argument, so a call from a click handler
            ' uses whatever the combo box shows at that moment.
            If g_flgUpdate = True AndAlso cboMode.Text <> "AP" Then
                txtIP1.Enabled = True
                txtIP2.Enabled = True
                txtIP3.Enabled = True
                txtIP4.Enabled = True

                txtMask1.Enabled = True
                txtMask2.Enabled = True
                txtMask3.Enabled = True
                txtMask4.Enabled = True

                txtGway1.Enabled = True
                txtGway2.Enabled = True
                txtGway3.Enabled = True
                txtGway4.Enabled = True

                IpLabel1.ForeColor = Color.Black
                IpLabel2.ForeColor = Color.Black
                IpLabel3.ForeColor = Color.Black

                MaskLabel1.ForeColor = Color.Black
                MaskLabel2.ForeColor = Color.Black
                MaskLabel3.ForeColor = Color.Black

                GatewayLabel1.ForeColor = Color.Black
                GatewayLabel2.ForeColor = Color.Black
                GatewayLabel3.ForeColor = Color.Black
            Else
                txtIP1.Enabled = False
                txtIP2.Enabled = False
                txtIP3.Enabled = False
                txtIP4.Enabled = False

                txtMask1.Enabled = False
                txtMask2.Enabled = False
                txtMask3.Enabled = False
                txtMask4.Enabled = False

                txtGway1.Enabled = False
                txtGway2.Enabled = False
                txtGway3.Enabled = False
                txtGway4.Enabled = False

                IpLabel1.ForeColor = Color.Gray
                IpLabel2.ForeColor = Color.Gray
                IpLabel3.ForeColor = Color.Gray

                MaskLabel1.ForeColor = Color.Gray
                MaskLabel2.ForeColor = Color.Gray
                MaskLabel3.ForeColor = Color.Gray

                GatewayLabel1.ForeColor = Color.Gray
                GatewayLabel2.ForeColor = Color.Gray
                GatewayLabel3.ForeColor = Color.Gray
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread and sleeps g_iConnectTimeout milliseconds; if the client is still
    ''' unconnected it is closed, which ends a Connect still pending on the calling thread with an
    ''' exception. On Error Resume Next discards any error from the check or the Close.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As TcpClient = g_TcpClient
        Thread.Sleep(g_iConnectTimeout)

        On Error Resume Next
        If client.Connected = False Then client.Close()
    End Sub

    Private Function ConnectTcpClient(ByVal sIP As String, _
                                      ByVal sServerIP As String, _
                                      ByVal flgAction As Boolean _
                                      ) As String
        Dim iPort As Integer
        ' This parse runs outside the Try, so a non-numeric m_sPortTx throws to the caller instead
        ' of returning a message.
        iPort = Integer.Parse(m_sPortTx)   '1~65535
        ' Binding to sIP picks the local interface; port 0 lets the system choose the local port.
        Dim localEndPoint As System.Net.IPEndPoint = New System.Net.IPEndPoint(IPAddress.Parse(sIP), 0)

        Try
            ' Cleared first, so if the constructor fails g_TcpClient stays Nothing.
            g_TcpClient = Nothing
            ' The timeout comes from another form's text box, in milliseconds; bad text ends up in
            ' the general Catch.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(localEndPoint)
            ' The watchdog starts before Connect because Connect blocks this thread until it
            ' succeeds or fails.
            Dim SubThread As Thread = New Thread(AddressOf CheckConnect)
            SubThread.Start()

            g_TcpClient.Connect(sServerIP, iPort)
            g_TcpClient.NoDelay = False
        Catch ex As ThreadAbortException
            ' Every failure sets g_iDisconnectedCount to 10 and returns the exception text; only a
            ' completed connect returns "OK".
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try

        Return "OK"
    End Function

    ''' <summary>
    ''' The transport comes from _useTcp, then g_sProtocol: "RTU" uses RTU, and any other value uses
    ''' ASCII.
    ''' </summary>
    Private Function isInitMode() As Boolean
        Dim sResult As String

        If _useTcp = True Then
            sResult = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sResult = Modbus03H_RTU(g_iStation, 223, 1, False)
            Else
                sResult = Modbus03H_ASCII(g_iStation, 223, 1, False)
            End If
        End If

        ' An empty result means the read failed, so g_strErrMessage is shown; "0001" shows message
        ' "0922"; any other reply, e.g. "0000", returns True.
        If sResult = "" Then
            ' The message is padded with six spaces and shown with OK-only and exclamation styles,
            ' together with TimerSearch.
            Call SettingForUpdateOK(g_strErrMessage & Space(6), vbOKOnly + vbExclamation, TimerSearch, True)
            Return False
        ElseIf sResult = "0001" Then
            Call SettingForUpdateOK(LoadLangString("0922") & Space(6), vbOKOnly + vbExclamation, TimerSearch, True)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Dashes are removed before copying, e.g. "AB-12-34" becomes "AB1234"; Clipboard.SetText
    ''' rejects an empty string, hence the check.
    ''' </summary>
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim strSN As String

        strSN = lblSerialNumber.Text
        strSN = Replace(strSN, "-", "")
        If Not String.IsNullOrEmpty(strSN) Then
            Call Clipboard.SetText(strSN)
        End If
    End Sub
End Class
