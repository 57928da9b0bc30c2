' Handles the network-address and connection parts of the settings form. The mask and gateway
' octet boxes clamp values above 255 when focus leaves, jump to the next box after three
' characters and set m_flgBypassScanIP on each edit, while the gateway boxes also filter keys to
' digits and move between boxes with the arrow keys. SetIP enables or grays the IP, mask and
' gateway boxes and their labels from the DHCP option and g_flgUpdate, and runs again whenever
' either address option is clicked. ConnectTcpClient opens the shared g_TcpClient while
' CheckConnect runs on a second thread as a timeout watchdog. IsInitMode reads one Modbus register
' over TCP or RTU and reports failures through SettingForUpdateOK.
Partial Public Class ModuleSettingsForm13
    Inherits System.Windows.Forms.Form

    'Declare variable

    Friend WithEvents lblP2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Within this file, the lblP, lblM and lblG labels are only recolored, gray or black, by SetIP
    ''' alongside the octet boxes they caption.
    ''' </summary>
    Friend WithEvents lblP1 As System.Windows.Forms.Label
    Friend WithEvents lblG3 As System.Windows.Forms.Label
    Friend WithEvents lblG2 As System.Windows.Forms.Label
    Friend WithEvents lblG1 As System.Windows.Forms.Label
    Friend WithEvents lblM3 As System.Windows.Forms.Label
    Friend WithEvents lblM2 As System.Windows.Forms.Label
    Friend WithEvents lblM1 As System.Windows.Forms.Label
    Friend WithEvents lblP3 As System.Windows.Forms.Label

    '1 Set network value
    Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
        ' Val reads the leading number, so empty text gives 0 and is left as is, while "300" gives
        ' 300 and is replaced by "255"; only the upper bound is enforced here.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtMask1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
        ' Each mask and gateway edit sets m_flgBypassScanIP to True, and none of these handlers
        ' sets it back.
        m_flgBypassScanIP = True
        ' Three characters is the longest octet, so focus moves on to the next box automatically
        ' once the third digit arrives.
        If Len(sender.Text) = 3 Then
            txtMask2.Focus()
        End If
    End Sub
    Private Sub txtMask2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask3.Focus()
        End If
    End Sub
    Private Sub txtMask3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask4.Focus()
        End If
    End Sub
    Private Sub txtMask4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
        m_flgBypassScanIP = True
        ' The last mask box hands focus to the first gateway box so typing flows straight from
        ' mask into gateway.
        If Len(sender.Text) = 3 Then
            txtGway1.Focus()
        End If
    End Sub
    Private Sub txtGway1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown
        ' Right arrow only leaves the box when the caret is after the last character
        ' (SelectionStart equals the text length), so the four boxes behave like one continuous
        ' address field.
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway2.Focus()
                ' Placing the caret at 0 means a further Right press keeps walking through the
                ' next box from its start.
                txtGway2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtGway2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
        ' Left arrow at caret position 0 moves to the previous box and puts the caret after its
        ' last character, mirroring the Right-arrow handling.
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway1.Focus()
                txtGway1.SelectionStart = Len(txtGway1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway3.Focus()
                txtGway3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtGway3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway2.Focus()
                txtGway2.SelectionStart = Len(txtGway2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway4.Focus()
                txtGway4.SelectionStart = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' The last gateway box has no box to its right, so only Left is handled.
    ''' </summary>
    Private Sub txtGway4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtGway3.Focus()
                txtGway3.SelectionStart = Len(txtGway3.Text)
            End If
        End If
    End Sub
    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        ' Accepts only backspace (code 8) and digits 0-9 (codes 48-57); setting KeyChar to ChrW(0)
        ' swallows any other key before it reaches the box, so "1a2" typed gives "12".
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtGway1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.Leave
        ' Same clamp as the mask boxes: "999" becomes "255" when focus leaves, empty text stays
        ' empty.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtGway2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtGway3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    Private Sub txtGway4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub
    ''' <summary>
    ''' The gateway boxes repeat the mask pattern: flag the edit, then advance after three
    ''' characters.
    ''' </summary>
    Private Sub txtGway1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway2.Focus()
        End If
    End Sub
    Private Sub txtGway2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway3.Focus()
        End If
    End Sub
    Private Sub txtGway3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway4.Focus()
        End If
    End Sub
    Private Sub txtGway4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
        ' The last gateway box only sets the flag; there is no further box to advance to.
        m_flgBypassScanIP = True
    End Sub

    '2 Option object
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        ' SetIP runs after the click so the box enablement follows the option the user just chose.
        SetIP()
    End Sub
    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    '3 Set key object
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        ' ID and both port boxes use the digits-and-backspace filter; length and numeric range are
        ' not checked here.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub
    Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ChrW(0)
    End Sub

    '4 Check enable text by ip type
    Private Sub SetIP()
        ' DHCP selected: the address boxes are disabled and their labels grayed regardless of
        ' g_flgUpdate.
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

            lblP1.ForeColor = System.Drawing.Color.Gray
            lblP2.ForeColor = System.Drawing.Color.Gray
            lblP3.ForeColor = System.Drawing.Color.Gray

            lblM1.ForeColor = System.Drawing.Color.Gray
            lblM2.ForeColor = System.Drawing.Color.Gray
            lblM3.ForeColor = System.Drawing.Color.Gray

            lblG1.ForeColor = System.Drawing.Color.Gray
            lblG2.ForeColor = System.Drawing.Color.Gray
            lblG3.ForeColor = System.Drawing.Color.Gray

        Else
            ' With a fixed address chosen, the boxes become editable only in update mode;
            ' otherwise they stay disabled and gray exactly as in the DHCP branch.
            If g_flgUpdate Then
                'Update mode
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

                lblP1.ForeColor = System.Drawing.Color.Black
                lblP2.ForeColor = System.Drawing.Color.Black
                lblP3.ForeColor = System.Drawing.Color.Black

                lblM1.ForeColor = System.Drawing.Color.Black
                lblM2.ForeColor = System.Drawing.Color.Black
                lblM3.ForeColor = System.Drawing.Color.Black

                lblG1.ForeColor = System.Drawing.Color.Black
                lblG2.ForeColor = System.Drawing.Color.Black
                lblG3.ForeColor = System.Drawing.Color.Black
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

                lblP1.ForeColor = System.Drawing.Color.Gray
                lblP2.ForeColor = System.Drawing.Color.Gray
                lblP3.ForeColor = System.Drawing.Color.Gray

                lblM1.ForeColor = System.Drawing.Color.Gray
                lblM2.ForeColor = System.Drawing.Color.Gray
                lblM3.ForeColor = System.Drawing.Color.Gray

                lblG1.ForeColor = System.Drawing.Color.Gray
                lblG2.ForeColor = System.Drawing.Color.Gray
                lblG3.ForeColor = System.Drawing.Color.Gray
            End If
        End If
    End Sub

    Private Sub CheckConnect()
        ' The client is captured when the watchdog starts, so the checks below refer to that
        ' client even if g_TcpClient is later replaced by another connection attempt.
        Dim tcpWatched As Net.Sockets.TcpClient = g_TcpClient
        ' Thread.Sleep takes milliseconds, so Connect on the other thread gets g_iConnectTimeout
        ' ms to succeed before this check runs.
        System.Threading.Thread.Sleep(g_iConnectTimeout)
        ' Any runtime error in the lines below, for instance from closing a client that is already
        ' unusable, is skipped rather than raised on this background thread.
        On Error Resume Next
        If tcpWatched.Connected = False Then
            tcpWatched.Close()
            ' The shared reference is cleared only if it still points to the watched client, so a
            ' watchdog from an earlier attempt cannot null out a newer connection.
            If g_TcpClient Is tcpWatched Then g_TcpClient = Nothing
        End If
    End Sub

    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        ' Parsed outside the Try, so a non-numeric m_sPortTx throws to the caller instead of being
        ' returned as a message.
        Dim sPort As Integer = Integer.Parse(m_sPortTx)
        ' Passed to the TcpClient constructor, this endpoint is the local address the socket binds
        ' to; port 0 lets the system choose the local port. IPAddress.Parse is also outside the
        ' Try.
        Dim remoteEP = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        Try
            g_TcpClient = Nothing

            ' The timeout comes from the text box on frmEthernet; a parse failure here is caught
            ' below and returned as text.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New Net.Sockets.TcpClient(remoteEP)
            ' The watchdog starts before the blocking Connect call; if it closes the client after
            ' the timeout, Connect fails and control lands in one of the Catch blocks.
            Dim CheckThreadConnect As New System.Threading.Thread(AddressOf CheckConnect)
            CheckThreadConnect.Start()

            'Call connect sever
            g_TcpClient.Connect(sServerIP, sPort)
            'Call setting keep connect
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
            ' Each failure path sets g_iDisconnectedCount to 10 and returns the exception text, so
            ' callers can tell success only by the exact string "OK".
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try
        ' Reached only when Connect returned without throwing.
        Return "OK"
    End Function

    '4 Check ini model
    Private Function IsInitMode() As Boolean
        ' sVal stays empty only if the Modbus read reports failure, which the check below relies
        ' on.
        Dim sVal As String = ""

        ' _useTcp chooses the transport; both calls read one register starting at address 223 from
        ' station g_iStation.
        If _useTcp Then
            sVal = Modbus03H_TCP(g_iStation, 223, 1, False)      'Read ini mode
        Else
            sVal = Modbus03H_RTU(g_iStation, 223, 1, False)      'Read ini mode
        End If

        ' An empty reply is treated as a failed read: the stored g_strErrMessage is shown, padded
        ' with six spaces, and the check returns False.
        If sVal = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If

        ' A reply of "0001" shows the language string loaded for key "0922" and returns False; any
        ' other non-empty reply, such as "0000", returns True.
        If sVal = "0001" Then
            SettingForUpdateOK((LoadLangString("0922")) & Space(6), MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If

        Return True
    End Function

    Private Sub lnkToIP_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToIP.LinkClicked
        ' Process.Start hands the link text to the shell, which opens it with the system's default
        ' handler.
        System.Diagnostics.Process.Start(lnkToIP.Text)
    End Sub

    '5. Set digital input object value
    Private Sub txtDI0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI0.KeyPress
        ' Digit input boxes accept backspace, digits, space and ASCII letters; the empty ElseIf
        ' branches mean "keep the key", and only the final Else suppresses it. Example: "A" (65)
        ' and "z" (122) are kept, "-" (45) is dropped.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0: backspace, digits, space and letters only.
    ''' </summary>
    Private Sub txtDI1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI1.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0.
    ''' </summary>
    Private Sub txtDI2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI2.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0.
    ''' </summary>
    Private Sub txtDI3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI3.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0.
    ''' </summary>
    Private Sub txtDI4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI4.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0.
    ''' </summary>
    Private Sub txtDI5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI5.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filter as txtDI0.
    ''' </summary>
    Private Sub txtDI6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI6.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then
            ElseIf Asc(e.KeyChar) >= 65 AndAlso Asc(e.KeyChar) <= 90 Then
            ElseIf Asc(e.KeyChar) >= 97 AndAlso Asc(e.KeyChar) <= 122 Then
            Else
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
End Class
