' Manages the Wi-Fi settings panel of the form and opens the TCP link to the device. SetLayout
' fills the address, mask, gateway, ID and port boxes. For "AP" it uses fixed values, and for
' "Remote" it uses the form's m_ fields. It then calls SetIP, which sets which boxes are visible
' and editable from the DHCP choice, g_flgUpdate and the cboMode text. ConnectTcpClient binds a
' TcpClient to a local address and connects it, while a background thread running CheckConnect
' closes that client if it is still unconnected after g_iConnectTimeout milliseconds. isInitMode
' reads one register over TCP, RTU or ASCII and reports an empty or "0001" reply through
' SettingForUpdateOK.
Imports System.Net
Imports System.Net.Sockets

Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any sMode other than "AP" or "Remote" leaves every box unchanged but still runs SetIP, so
    ''' enabling then follows the current DHCP radio and cboMode.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)
        Select Case sMode
            Case "AP"
                txtID.Enabled = False
                ToolTip1.SetToolTip(txtID, "")

                DhcpOption.Enabled = False
                optUseIP.Enabled = False
                ' AP mode forces static addressing, so SetIP shows the mask and gateway boxes.
                ' They stay read-only whenever cboMode.Text reads "AP".
                DhcpOption.Checked = False
                optUseIP.Checked = True
                ' Integers are assigned to Text through implicit conversion, so 192 becomes "192".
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
                ' The m_ fields must already hold the device's values before "Remote" is applied.
                ' Editing of ID, addressing choice and ports is allowed only while g_flgUpdate is
                ' True.
                txtID.Enabled = g_flgUpdate
                ToolTip1.SetToolTip(txtID, "1~255")

                DhcpOption.Enabled = g_flgUpdate
                optUseIP.Enabled = g_flgUpdate
                DhcpOption.Checked = m_flgDHCP
                optUseIP.Checked = m_flgUseIP
                txtIP1.Text = m_iIP1
                txtIP2.Text = m_iIP2
                txtIP3.Text = m_iIP3
                txtIP4.Text = m_iIP4
                txtMask1.Text = m_iMask1
                txtMask2.Text = m_iMask2
                txtMask3.Text = m_iMask3
                txtMask4.Text = m_iMask4
                txtGway1.Text = m_iGway1
                txtGway2.Text = m_iGway2
                txtGway3.Text = m_iGway3
                txtGway4.Text = m_iGway4
                txtID.Text = m_iID
                txtLPort.Text = m_iLPort
                txtRPort.Text = m_iRPort
                txtLPort.Enabled = g_flgUpdate
                txtRPort.Enabled = g_flgUpdate
        End Select

        ' SetIP must run after the radio buttons are set, because it decides everything from
        ' DhcpOption.Checked.
        SetIP()
    End Sub

    Private Sub SetIP()
        ' With DHCP the IP boxes stay visible but locked, the mask and gateway boxes are hidden,
        ' and the separator labels turn gray.
        If DhcpOption.Checked Then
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

            lblP1.ForeColor = Color.Gray
            lblP2.ForeColor = Color.Gray
            lblP3.ForeColor = Color.Gray

            lblM1.ForeColor = Color.Gray
            lblM2.ForeColor = Color.Gray
            lblM3.ForeColor = Color.Gray

            lblG1.ForeColor = Color.Gray
            lblG2.ForeColor = Color.Gray
            lblG3.ForeColor = Color.Gray

        Else
            txtMask1.Visible = True
            txtMask2.Visible = True
            txtMask3.Visible = True
            txtMask4.Visible = True

            txtGway1.Visible = True
            txtGway2.Visible = True
            txtGway3.Visible = True
            txtGway4.Visible = True

            ' Without DHCP, the boxes become editable only when updating is allowed and the mode
            ' is not "AP"; otherwise they are shown read-only.
            If g_flgUpdate AndAlso cboMode.Text <> "AP" Then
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

                lblP1.ForeColor = Color.Black
                lblP2.ForeColor = Color.Black
                lblP3.ForeColor = Color.Black

                lblM1.ForeColor = Color.Black
                lblM2.ForeColor = Color.Black
                lblM3.ForeColor = Color.Black

                lblG1.ForeColor = Color.Black
                lblG2.ForeColor = Color.Black
                lblG3.ForeColor = Color.Black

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

                lblP1.ForeColor = Color.Gray
                lblP2.ForeColor = Color.Gray
                lblP3.ForeColor = Color.Gray

                lblM1.ForeColor = Color.Gray
                lblM2.ForeColor = Color.Gray
                lblM3.ForeColor = Color.Gray

                lblG1.ForeColor = Color.Gray
                lblG2.ForeColor = Color.Gray
                lblG3.ForeColor = Color.Gray
            End If
        End If
    End Sub

    Private Sub CheckConnect()
        ' The client is captured before the sleep, so the client closed is the one that existed
        ' when the thread started, even if g_TcpClient is replaced meanwhile.
        Dim tcpClient As System.Net.Sockets.TcpClient = g_TcpClient
        System.Threading.Thread.Sleep(g_iConnectTimeout)
        ' Errors from reading Connected or from Close are ignored, so this thread never raises.
        On Error Resume Next
        If Not tcpClient.Connected Then
            tcpClient.Close()
        End If
    End Sub

    'UDP  : 不需要連線
    'TCP/IP : 需要連線
    ' sServerIP : 連接IP
    ' flgAction after clicking OK button
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iServerPort As Integer
        ' The remote port is parsed outside the Try, as is the local address below, so a
        ' non-numeric port or a bad address throws to the caller instead of returning a message.
        iServerPort = Integer.Parse(m_sPortTx)

        '15:long format ex:010.010.010.010
        Dim TcpIP As New System.Net.IPEndPoint(IPAddress.Parse(sIP), 0)
        Try
            g_TcpClient = Nothing
            ' Must be set before the thread starts, because CheckConnect reads it once after the
            ' sleep; parsed before the client is bound, so a bad box leaves no bound socket.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            ' Port 0 lets the system choose a free local port, while sIP picks the local interface
            ' the socket is bound to.
            g_TcpClient = New System.Net.Sockets.TcpClient(TcpIP)
            Dim TcpThread As New System.Threading.Thread(AddressOf CheckConnect)
            ' The watchdog thread starts before Connect, so its wait runs alongside the blocking
            ' connect attempt.
            TcpThread.Start()
            g_TcpClient.Connect(sServerIP, iServerPort)
            g_TcpClient.NoDelay = False
        Catch ex As System.Threading.ThreadAbortException
            ' Each failure path sets g_iDisconnectedCount to 10 and returns the exception text, so
            ' callers tell success apart only by the exact string "OK".
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try

        Return "OK"

    End Function

    Private Function isInitMode() As Boolean
        Dim sValue As String
        ' Reads one register at address 223 from station g_iStation. When _usesTcp is False, any
        ' g_sProtocol value other than "RTU" falls through to ASCII.
        If _usesTcp Then
            sValue = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sValue = Modbus03H_RTU(g_iStation, 223, 1, False)
            Else
                sValue = Modbus03H_ASCII(g_iStation, 223, 1, False)
            End If
        End If

        ' An empty string means the read failed, so the stored g_strErrMessage is shown. Space(6)
        ' pads each message with six trailing spaces.
        If sValue = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        Else
            ' Only "0001" is rejected with message "0922"; any other non-empty reply, such as
            ' "0000", makes the function return True.
            If sValue = "0001" Then
                SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Only the local copy of the label text is edited, so the serial number shown on screen keeps
    ''' its dashes.
    ''' </summary>
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim sSerialNumber As String
        sSerialNumber = lblSerialNumber.Text
        ' Removes the dashes before copying, so "12-34" becomes "1234". Nothing is copied when
        ' the result is empty.
        sSerialNumber = Replace(sSerialNumber, "-", "")
        If sSerialNumber <> "" Then
            Clipboard.SetText(sSerialNumber)
        End If
    End Sub
End Class
