' Handles the network settings and help buttons of this settings form. Key filters allow only
' digits in the address, ID and port boxes, Leave handlers cap octets at 255, and typing advances
' between gateway octets. SetLayout fills the boxes from a fixed "AP" preset or from the stored m_
' values, then always calls SetIP, which shows, hides, enables or greys the address fields from
' the DHCP choice, g_flgUpdate and cboMode. ConnectTcpClient runs a blocking connect while
' CheckConnect closes the client on another thread after g_iConnectTimeout. isInitMode and
' isInNormalMode read register 0xDF, and GetHelp opens a help dialog chosen by the prefix of a
' row's input code, pausing TimerSearch meanwhile.
Option Strict Off
Option Explicit On
Imports AxOWC11
Imports OWC11
Imports System.Math
Imports System.Net
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backspace (code 8) passes, and so does any character from 48 to 57 ('0' to '9'). Anything
    ''' else is replaced by ChrW(0) so it is not entered: 'a' is 97, over 57, and is blocked, while
    ''' '7' is 55 and passes.
    ''' </summary>
    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub


    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading number, so "300" becomes 300 and is rewritten as "255". Empty text
    ''' gives 0 and is left alone. No lower bound is needed because the key filter admits digits
    ''' only. sender is late-bound through Option Strict Off.
    ''' </summary>
    Private Sub txtGway1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway1.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If

    End Sub
    Private Sub txtGway2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway2.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtGway3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway3.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtGway4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    ''' <summary>
    ''' Every change sets m_flgBypassScanIP, including assignments made by SetLayout. Once the box
    ''' holds three characters, focus moves to the next octet, so typing "192" jumps to txtGway2; a
    ''' value written by SetLayout moves focus the same way.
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
    ''' <summary>
    ''' There is no octet after this one, so this box only sets the bypass flag.
    ''' </summary>
    Private Sub txtGway4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGway4.TextChanged
        m_flgBypassScanIP = True
    End Sub

    ''' <summary>
    ''' Both radio buttons rerun SetIP so that field state follows the new choice.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' Uses the same digit-and-backspace filter as the gateway octets.
    ''' </summary>
    Private Sub txtID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtID.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtLPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPort.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtRPort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRPort.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "AP" writes a fixed preset and locks the ID, the radio buttons and the ports. "Remote"
    ''' restores the m_ values and unlocks those controls only when g_flgUpdate is True. Any other
    ''' string changes nothing here but still reaches SetIP. Integers assigned to Text are converted
    ''' to strings under Option Strict Off.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)
        Select Case sMode
            Case "AP"
                txtID.Enabled = False
                ' In AP mode the ID is fixed at 1, so its range tooltip is cleared.
                ToolTip1.SetToolTip(txtID, "")
                optDHCP.Enabled = False
                optUseIP.Enabled = False

                optDHCP.Checked = False
                ' Forcing the fixed-address option makes SetIP take its non-DHCP branch, so the
                ' mask and gateway preset stay visible. They stay disabled there when cboMode also
                ' reads "AP".
                optUseIP.Checked = True

                txtIP1.Text = 192
                txtIP2.Text = 168
                txtIP3.Text = 1
                txtIP4.Text = 1

                txtMask1.Text = 255
                txtMask2.Text = 255
                txtMask3.Text = 255
                txtMask4.Text = 0

                txtGway1.Text = 192 '192.168.1.1
                txtGway2.Text = 168
                txtGway3.Text = 1
                txtGway4.Text = 1

                txtID.Text = 1
                txtLPort.Text = 502
                txtRPort.Text = 2000

                txtLPort.Enabled = False
                txtRPort.Enabled = False

            Case "Remote"
                ' The ID, radio buttons and port boxes are editable only while g_flgUpdate is
                ' True; otherwise they just display the stored values.
                txtID.Enabled = g_flgUpdate
                ToolTip1.SetToolTip(txtID, "1~255")

                optDHCP.Enabled = g_flgUpdate
                optUseIP.Enabled = g_flgUpdate

                optDHCP.Checked = m_flgDHCP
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
        ' Runs last so that enabling and visibility match the radio state set above, not the
        ' previous one.
        SetIP()
    End Sub

    ''' <summary>
    ''' When DHCP is checked, all twelve boxes are disabled, mask and gateway are hidden (the IP
    ''' boxes stay visible), and the nine labels turn gray. Otherwise mask and gateway are shown,
    ''' and all boxes are enabled with black labels only when g_flgUpdate is True and cboMode.Text
    ''' is not "AP"; in every other case they are disabled and gray.
    ''' </summary>
    Private Sub SetIP()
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
    ''' Runs on the background thread started by ConnectTcpClient. It keeps the client object that
    ''' existed at start, waits g_iConnectTimeout milliseconds, then closes that client if it is
    ''' still unconnected. The close makes the blocking Connect on the other thread fail, and that
    ''' failure becomes the returned message. On Error Resume Next swallows any error from the check
    ''' or the close.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As System.Net.Sockets.TcpClient = g_TcpClient
        System.Threading.Thread.Sleep(g_iConnectTimeout)

        On Error Resume Next
        If client.Connected = False Then
            client.Close()
        End If
    End Sub

    ''' <summary>
    ''' Binds locally to sIP with port 0, so the system picks the local port, and connects to
    ''' sServerIP on the port in m_sPortTx. Returns "OK" on success, or the exception message with
    ''' g_iDisconnectedCount set to 10. The two Parse calls above the Try are not caught here and
    ''' reach the caller.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim PortTx As Integer = Integer.Parse(m_sPortTx)
        Dim epLocal As IPEndPoint = New IPEndPoint(IPAddress.Parse(sIP), 0)

        Try
            g_TcpClient = Nothing
            ' The timeout is read from frmEthernet before the client exists, so non-numeric text
            ' there returns a message without any connect attempt.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(epLocal)

            ' The watchdog must start before Connect blocks. With a timeout of 3000, a server that
            ' has not answered after 3 s gets the client closed, and Connect then throws.
            Dim bgThread As System.Threading.Thread = New Threading.Thread(New Threading.ThreadStart(AddressOf CheckConnect))
            bgThread.Start()
            g_TcpClient.Connect(sServerIP, PortTx)
            ' Setting NoDelay to False keeps Nagle's algorithm on, so small writes may be
            ' combined.
            g_TcpClient.NoDelay = False

        Catch threadEx As System.Threading.ThreadAbortException
            g_iDisconnectedCount = 10
            Return (threadEx.Message)

        Catch ex As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return (ex.Message)

        Catch socketEx As System.Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return (socketEx.Message)

        Catch ex As System.Exception
            g_iDisconnectedCount = 10
            Return (ex.Message)
        End Try
        Return "OK"

    End Function

    ''' <summary>
    ''' Reads one register at 0xDF through the TCP, RTU or ASCII routine chosen by _useTcp and
    ''' g_sProtocol. An empty result means the read failed and shows g_strErrMessage; "0001" shows
    ''' localized string "0922". Both of those return False through SettingForUpdateOK with
    ''' TimerSearch. Any other value returns True.
    ''' </summary>
    Private Function isInitMode() As Boolean
        Dim sResult As String

        If _useTcp = True Then
            sResult = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        Else
            sResult = Modbus03H_ASCII(g_iStation, &HDF, 1, False)
        End If

        If sResult = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), 48, TimerSearch, True)

            Return False
        ElseIf sResult = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), 48, TimerSearch, True)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Uses the same register read, but returns True only for "0001". A failed read gives "" and
    ''' simply returns False, with no message.
    ''' </summary>
    Private Function isInNormalMode() As Boolean
        Dim sResult As String

        If _useTcp = True Then
            sResult = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        Else
            sResult = Modbus03H_ASCII(g_iStation, &HDF, 1, False)
        End If

        isInNormalMode = IIf(sResult = "0001", True, False)
    End Function

    ''' <summary>
    ''' Buttons 0 to 7 each pass their own row index into cboInputCode.
    ''' </summary>
    Private Sub cmdHelp0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp0.Click
        GetHelp(0)
    End Sub

    Private Sub cmdHelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp1.Click
        GetHelp(1)
    End Sub

    Private Sub cmdHelp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click
        GetHelp(2)
    End Sub

    Private Sub cmdHelp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp3.Click
        GetHelp(3)
    End Sub

    Private Sub cmdHelp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp4.Click
        GetHelp(4)
    End Sub

    Private Sub cmdHelp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp5.Click
        GetHelp(5)
    End Sub

    Private Sub cmdHelp6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp6.Click
        GetHelp(6)
    End Sub

    Private Sub cmdHelp7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp7.Click
        GetHelp(7)
    End Sub

    ''' <summary>
    ''' Shows the wait cursor and stops TimerSearch so no search runs behind the modal dialog. It
    ''' then tests prefixes in order and opens frmHelpWide or frmHelpNarrow with a key in f_sPass.
    ''' For example, "6.8K ..." matches the four-character test and opens frmHelpNarrow with "6.8K".
    ''' Text that matches no prefix, including empty text, opens nothing.
    ''' </summary>
    Private Sub GetHelp(ByVal iRow As Integer)
        Dim sInput As String
        sInput = cboInputCode(iRow).Text
        Me.Cursor = Cursors.WaitCursor
        TimerSearch.Enabled = False
        If Mid(sInput, 1, 1) = "J" Then
            frmHelpWide.f_sPass = "TypeJ"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 1) = "K" Then
            frmHelpWide.f_sPass = "TypeK"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 3) = "T (" Then
            frmHelpWide.f_sPass = "TypeT"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "E" Then
            frmHelpWide.f_sPass = "TypeE"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "R" Then
            frmHelpWide.f_sPass = "TypeR"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "S" Then
            frmHelpWide.f_sPass = "TypeS"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 1) = "B" Then
            frmHelpWide.f_sPass = "TypeB"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 5) = "10K-2" Then
            frmHelpWide.f_sPass = "10K-2"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 5) = "10K-3" Then
            frmHelpWide.f_sPass = "10K-3"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 4) = "6.8K" Then
            frmHelpNarrow.f_sPass = "6.8K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "4.7K" Then
            frmHelpNarrow.f_sPass = "4.7K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "3.3K" Then
            frmHelpNarrow.f_sPass = "3.3K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 2) = "3K" Then
            frmHelpWide.f_sPass = "3K"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "2.7K" Then
            frmHelpNarrow.f_sPass = "2.7K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 6) = "2.252K" Then
            frmHelpWide.f_sPass = "2.252K"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sInput, 1, 4) = "2.1K" Then
            frmHelpNarrow.f_sPass = "2.1K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 2) = "2K" Then
            frmHelpNarrow.f_sPass = "2K"
            frmHelpNarrow.ShowDialog()

        ElseIf Mid(sInput, 1, 4) = "1.5K" Then
            frmHelpNarrow.f_sPass = "1.5K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sInput, 1, 2) = "1K" Then
            frmHelpWide.f_sPass = "1K"
            frmHelpWide.ShowDialog()
        End If
        ' Runs after every path, including no match, and turns the timer back on even if it was
        ' off before the call.
        TimerSearch.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adds two characters to the digit filter: the character in g_sDecimalSeparator and "-". Both
    ''' are accepted at any position and any number of times, so "1-.2-" can be typed.
    ''' </summary>
    Private Sub txtCJCOffset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCJCOffset.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then
            Exit Sub
        End If
        If e.KeyChar = "-" Then
            Exit Sub
        End If
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

End Class
