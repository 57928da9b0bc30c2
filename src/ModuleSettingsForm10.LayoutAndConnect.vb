' Fills the network settings controls and sets whether each can be edited, opens the shared TCP
' connection to a module, checks whether the module is in init mode, and copies the serial number
' to the clipboard. SetLayout writes the mode's values and the DHCP/static option states, then
' calls SetIP, which reads those option states to enable, hide or grey the address fields.
' ConnectTcpClient and the CheckConnect watcher thread share g_TcpClient and g_iConnectTimeout, so
' the timeout and the new client must be set before the thread starts.
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets

Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "AP" forces fixed addresses and ports and locks them. "Remote" loads the m_ fields and
    ''' allows edits only when g_flgUpdate is True. Any other mode string changes no field, but
    ''' SetIP still runs.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)

        Select Case sMode

            ' Static IP is forced here, so SetIP takes its non-DHCP branch. The address boxes stay
            ' disabled only if cboMode.Text also reads "AP", because SetIP tests the combo box,
            ' not sMode.
            Case "AP"
                txtID.Enabled = False
                ToolTip1.SetToolTip(txtID, "")
                optDHCP.Enabled = False
                optUseIP.Enabled = False

                optDHCP.Checked = False
                optUseIP.Checked = True
                txtIP1.Text = "192"
                txtIP2.Text = "168"
                txtIP3.Text = "1"
                txtIP4.Text = "1"
                txtMask1.Text = "255"
                txtMask2.Text = "255"
                txtMask3.Text = "255"
                txtMask4.Text = "0"
                txtGway1.Text = "192"
                txtGway2.Text = "168"
                txtGway3.Text = "1"
                txtGway4.Text = "1"
                txtID.Text = "1"
                txtLPort.Text = "502"
                txtRPort.Text = "2000"
                txtLPort.Enabled = False
                txtRPort.Enabled = False

            Case "Remote"
                txtID.Enabled = g_flgUpdate
                ToolTip1.SetToolTip(txtID, "1~255")
                optDHCP.Enabled = g_flgUpdate
                optUseIP.Enabled = g_flgUpdate
                ' If m_flgDHCP and m_flgUseIP are both False, neither option ends up checked, and
                ' SetIP treats that as static IP, showing the mask and gateway boxes.
                optDHCP.Checked = m_flgDHCP
                optUseIP.Checked = m_flgUseIP



                txtIP1.Text = CStr(m_iIP1)
                txtIP2.Text = CStr(m_iIP2)
                txtIP3.Text = CStr(m_iIP3)
                txtIP4.Text = CStr(m_iIP4)
                txtMask1.Text = CStr(m_iMask1)
                txtMask2.Text = CStr(m_iMask2)
                txtMask3.Text = CStr(m_iMask3)
                txtMask4.Text = CStr(m_iMask4)
                txtGway1.Text = CStr(m_iGway1)
                txtGway2.Text = CStr(m_iGway2)
                txtGway3.Text = CStr(m_iGway3)
                txtGway4.Text = CStr(m_iGway4)
                txtID.Text = CStr(m_iID)
                txtLPort.Text = CStr(m_iLPort)
                txtRPort.Text = CStr(m_iRPort)
                txtLPort.Enabled = g_flgUpdate
                txtRPort.Enabled = g_flgUpdate


        End Select

        ' This must come after the option states above are set, since SetIP decides everything
        ' from optDHCP.Checked.
        SetIP()
    End Sub

    Private Sub SetIP()
        'DHCP
        If optDHCP.Checked = True Then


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

            ' Under DHCP the mask and gateway boxes are hidden, while the IP boxes stay visible
            ' but disabled.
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

            ' Static IP alone does not make the fields editable. With g_flgUpdate False, or with
            ' the combo box on "AP", the boxes are shown but disabled and their labels are grey.
            If g_flgUpdate = True AndAlso cboMode.Text <> "AP" Then
                'static IP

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

    ''' <summary>
    ''' Runs on its own thread as a connect timeout. If the shared client has not connected after
    ''' the wait, closing it ends a Connect call that is still pending in ConnectTcpClient.
    ''' </summary>
    Private Sub CheckConnect()


        ' Reads the shared client once, so a client created later is not affected by this watcher.
        Dim client As TcpClient = g_TcpClient
        ' Thread.Sleep takes milliseconds, so a timeout entry of 3000 waits three seconds.
        Thread.Sleep(g_iConnectTimeout)
        ' Any error in this check, such as the client being Nothing, is ignored so the watcher
        ' thread never throws.
        On Error Resume Next
        If client.Connected = False Then

            client.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns "OK" on success or the exception's message on failure, so callers compare the result
    ''' with "OK".
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String

        ' get the port of the TCP server
        Dim port As Integer = Int32.Parse(m_sPortTx)

        ' Create an IPEndPoint 
        Dim portForClient As New IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        ' Create the TcpClient.
        Try
            ' Cleared first so that any failure before the new client exists leaves g_TcpClient as
            ' Nothing.
            g_TcpClient = Nothing
            ' A non-numeric timeout entry lands in the general handler and returns that message
            ' before the client is created.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(portForClient)
            ' Started after g_TcpClient is assigned, so CheckConnect picks up this new client.
            Dim myThread As New System.Threading.Thread(AddressOf CheckConnect)
            myThread.Start()
            g_TcpClient.Connect(sServerIP, port)
            ' NoDelay False keeps Nagle's algorithm on, which batches small sends.
            g_TcpClient.NoDelay = False
        Catch ex2 As System.Threading.ThreadAbortException
            ' Every failure path sets g_iDisconnectedCount to 10 before returning its message.
            g_iDisconnectedCount = 10
            Return ex2.Message
        Catch ex As System.ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex1 As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex1.Message
        Catch ex4 As Exception
            g_iDisconnectedCount = 10
            Return ex4.Message
        End Try


        Return "OK"

    End Function
    ''' <summary>
    ''' Reads one register, 223, with function 03 over TCP when _useTcp is set, otherwise over
    ''' serial, where any protocol other than "RTU" uses ASCII.
    ''' </summary>
    Private Function isInitMode() As Boolean
        'check in init mode
        Dim sRead As String

        If _useTcp = True Then
            sRead = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sRead = Modbus03H_RTU(g_iStation, 223, 1, False)
            Else
                sRead = Modbus03H_ASCII(g_iStation, 223, 1, False)
            End If
        End If

        ' An empty reply means the read failed, and a reply of "0001" gets the language string
        ' 0922. Both show a message and return False; any other reply returns True.
        If sRead = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        ElseIf sRead = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Copies the serial number without its dashes, so "AB-12-34" becomes "AB1234".
    ''' </summary>
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim lSN As String
        lSN = lblSerialNumber.Text
        lSN = Replace(lSN, "-", "")
        ' Skipped when empty because Clipboard.SetText throws on an empty string.
        If lSN <> "" Then
            Clipboard.SetText(lSN)
        End If
    End Sub
End Class
