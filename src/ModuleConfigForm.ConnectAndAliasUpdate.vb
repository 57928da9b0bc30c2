' Edits a device module's alias names and network settings from a form, talking to the device over
' Modbus by TCP or RTU, as `_useTcp` selects. The update button first checks every DI, AQ and AI
' alias box character by character. It then passes the `CommandButtonPreHandle` and `IsInitMode`
' gates and calls `WriteData` once for each of the three register blocks. Afterwards it reads
' `g_strErrMessage` to choose between an error message and a success message. `ConnectTcpClient`
' and the `CheckConnect` thread share `g_TcpClient` and `g_iConnectTimeout`, so both globals must
' be set before the thread starts.
Imports System.IO.Ports
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets

Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both option buttons route to `SetIP`, so the field state is recomputed from
    ''' `optDHCP.Checked` whichever one was clicked.
    ''' </summary>
    Private Sub optDHCP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDHCP.Click
        SetIP()
    End Sub

    Private Sub optUseIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseIP.Click
        SetIP()
    End Sub

    ''' <summary>
    ''' The address, mask and gateway boxes are enabled and their dot labels drawn black only when
    ''' DHCP is off and `g_flgUpdate` is True. With DHCP on, or with `g_flgUpdate` False, every box
    ''' is disabled and every label is grayed.
    ''' </summary>
    Private Sub SetIP()
        Dim iChecked As Boolean
        iChecked = optDHCP.Checked
        If iChecked = True Then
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
        Else
            ' Even with a fixed IP selected, the fields stay read-only unless `g_flgUpdate` is
            ' True. The Else branch below therefore repeats the DHCP-on state.
            If g_flgUpdate = True Then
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
    ''' Runs on its own thread as a connect timeout: it sleeps for the timeout and closes the client
    ''' if it is still not connected. Closing it makes the blocking `Connect` call in
    ''' `ConnectTcpClient` fail, so that call ends in one of its Catch blocks.
    ''' </summary>
    Private Sub CheckConnect()
        Dim iConnectTimeout As Integer
        Dim tcpClient As TcpClient

        iConnectTimeout = g_iConnectTimeout
        ' `g_TcpClient` is captured before the sleep, so this thread closes the client created for
        ' this attempt, even if the global changes during the wait.
        tcpClient = g_TcpClient
        ' `g_iConnectTimeout` is used directly as milliseconds by `Thread.Sleep`, so a text box
        ' value of 3000 waits three seconds.
        System.Threading.Thread.Sleep(iConnectTimeout)

        ' Errors from here on are ignored, so a client that is `Nothing` or already disposed does
        ' not raise on this background thread.
        On Error Resume Next
        If tcpClient.Connected = False Then
            tcpClient.Close()
        End If
    End Sub

    ''' <summary>
    ''' Connects `g_TcpClient` from local address `sIP` to `sServerIP` on the transmit port and
    ''' returns "OK" or the exception message. Every failure inside the Try also sets
    ''' `g_iDisconnectedCount` to 10.
    ''' </summary>
    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        Dim iPortTx As Integer
        Dim ipLocalEndPoint As System.Net.IPEndPoint
        Dim tThread As Thread

        ' `m_sPortTx` and `sIP` are parsed outside the Try, so a non-numeric port or a malformed
        ' local address throws to the caller instead of returning a message.
        iPortTx = Integer.Parse(m_sPortTx)
        ' Port 0 in the local endpoint lets the operating system pick a free source port while the
        ' client still binds to the chosen local adapter address.
        ipLocalEndPoint = New System.Net.IPEndPoint(System.Net.IPAddress.Parse(sIP), 0)

        Try
            g_TcpClient = Nothing
            ' The timeout is read from the Ethernet form's text box before the watchdog starts. A
            ' non-integer value fails here and is returned as a message, before any client is
            ' created.
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New TcpClient(ipLocalEndPoint)
            ' The watchdog thread must start before `Connect`, because `Connect` blocks the
            ' calling thread until it succeeds or the socket is closed under it.
            tThread = New Thread(AddressOf CheckConnect)
            tThread.Start()
            g_TcpClient.Connect(sServerIP, iPortTx)
            ' `NoDelay` False leaves Nagle coalescing on, so small Modbus frames may be buffered
            ' briefly before sending.
            g_TcpClient.NoDelay = False
        Catch ex As Threading.ThreadAbortException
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
    ''' Reads one holding register at address &amp;HDF with function 03H to decide whether alias
    ''' writes or reads may proceed. An empty reply shows `g_strErrMessage`, and a reply of "0001"
    ''' shows language string 0922; both return False. Any other reply, for example "0000", returns
    ''' True.
    ''' </summary>
    Private Function IsInitMode() As Boolean
        Dim iData As String
        If _useTcp = True Then
            iData = Modbus03H_TCP(g_iStation, &HDF, 1, False)
        Else
            iData = Modbus03H_RTU(g_iStation, &HDF, 1, False)
        End If
        If iData = "" Then
            ' `SettingForUpdateOK` receives `TimerSearch` along with the message. The trailing
            ' spaces only pad the message box text.
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            IsInitMode = False
        ElseIf iData = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            IsInitMode = False
        Else
            IsInitMode = True
        End If
    End Function

    Private Sub lnkToIP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkToIP.LinkClicked
        ' The link text itself is handed to the shell, which opens it with whatever handler is
        ' registered for that text.
        Process.Start(lnkToIP.Text)
    End Sub

    ''' <summary>
    ''' Accepts only backspace (8), digits (48–57), space (32), A–Z (65–90) and a–z (97–122). The
    ''' empty branches mean "allowed". Any other key is replaced with `Chr(0)` so the typed
    ''' character is not entered as typed. The handlers below repeat the same rule for the other
    ''' alias boxes.
    ''' </summary>
    Private Sub txtDI0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI0.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtDI1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDI1.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQAlias0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQAlias0.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQAlias1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQAlias1.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIAlias0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIAlias0.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIAlias1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIAlias1.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIAlias2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIAlias2.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAIAlias3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIAlias3.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            If Asc(e.KeyChar) = 32 Then

            ElseIf (Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90) Then

            ElseIf (Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122) Then

            Else
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the DI, AI and AQ alias texts to the device. The character check is repeated here
    ''' because text can reach the boxes without a KeyPress, for instance by paste. The first
    ''' offending character focuses its box, selects all its text, shows language string 0076 and
    ''' returns before any device traffic.
    ''' </summary>
    Private Sub cmdUpdateAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateAlias.Click
        Dim iAlias As Integer
        Dim iChar As Integer

        For iAlias = 0 To UBound(txtDIAlias)
            For iChar = 1 To Len(txtDIAlias(iAlias).Text)
                ' Same accepted set as the KeyPress filters, including code 8, so a backspace
                ' character already in the text passes validation.
                If Not (Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) = 8 Or (Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) >= 48 And Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) <= 57)) Then
                    If Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) = 32 Then

                    ElseIf (Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) >= 65 And Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) <= 90) Then

                    ElseIf (Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) >= 97 And Asc(Mid$(txtDIAlias(iAlias).Text, iChar, 1)) <= 122) Then

                    Else
                        txtDIAlias(iAlias).Focus()
                        txtDIAlias(iAlias).SelectionStart = 0
                        txtDIAlias(iAlias).SelectionLength = Len(txtDIAlias(iAlias).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                        Return
                    End If
                End If
            Next
        Next

        For iAlias = 0 To UBound(txtAQAlias)
            For iChar = 1 To Len(txtAQAlias(iAlias).Text)
                If Not (Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) = 8 Or (Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) >= 48 And Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) <= 57)) Then
                    If Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) = 32 Then

                    ElseIf (Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) >= 65 And Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) <= 90) Then

                    ElseIf (Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) >= 97 And Asc(Mid$(txtAQAlias(iAlias).Text, iChar, 1)) <= 122) Then

                    Else
                        txtAQAlias(iAlias).Focus()
                        txtAQAlias(iAlias).SelectionStart = 0
                        txtAQAlias(iAlias).SelectionLength = Len(txtAQAlias(iAlias).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                        Return
                    End If
                End If
            Next
        Next

        For iAlias = 0 To UBound(txtAIAlias)
            For iChar = 1 To Len(txtAIAlias(iAlias).Text)
                If Not (Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) = 8 Or (Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) >= 48 And Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) <= 57)) Then
                    If Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) = 32 Then

                    ElseIf (Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) >= 65 And Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) <= 90) Then

                    ElseIf (Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) >= 97 And Asc(Mid$(txtAIAlias(iAlias).Text, iChar, 1)) <= 122) Then

                    Else
                        txtAIAlias(iAlias).Focus()
                        txtAIAlias(iAlias).SelectionStart = 0
                        txtAIAlias(iAlias).SelectionLength = Len(txtAIAlias(iAlias).Text)
                        MsgBox(LoadLangString("0076") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
                        Return
                    End If
                End If
            Next
        Next

        ' Device access starts only after the pre-handler accepts `TimerSearch` and the register
        ' at &HDF is not "0001". A False from either gate ends the click with nothing written.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsInitMode() = False Then Exit Sub

        ' The three blocks and their sizes: 2 DI aliases at &H447, 4 AI aliases at &H587 (`iText`
        ' 3) and 2 AQ aliases at &H627 (`iText` 4). The 10 ms pauses space the block writes out,
        ' adding to the pause after each alias inside `WriteData`.
        WriteData(&H447, 2, 1)
        System.Threading.Thread.Sleep(10)
        WriteData(&H587, 4, 3)
        System.Threading.Thread.Sleep(10)
        WriteData(&H627, 2, 4)

        ' Only `g_strErrMessage` is checked, and only after all three blocks. A value other than
        ' "OK" leads to `SettingParams` and that text being shown; otherwise the update-success
        ' string is shown.
        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")
        Else
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the alias boxes from the same three address blocks, in the same order and counts as
    ''' the update. It is gated the same way and reports through `g_strErrMessage` in the same
    ''' manner.
    ''' </summary>
    Private Sub cmdRestoreAlias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreAlias.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsInitMode() = False Then Exit Sub

        ReadData(&H447, 2, 1)
        ReadData(&H587, 4, 3)
        ReadData(&H627, 2, 4)

        If g_strErrMessage <> "OK" Then
            SettingParams(TimerSearch)
            MsgBox(g_strErrMessage & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "DRADETO")
        Else
            SettingForUpdateOK(LoadLangString("0512") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends `iCount` aliases from the box array chosen by `iText` (1 DI, 3 AI, 4 AQ) to
    ''' consecutive slots starting at `iAddr`. Each alias becomes 8 registers holding one character
    ''' code each, written with function 10H. Any other `iText` value leaves `sInputByte` unchanged.
    ''' </summary>
    Private Sub WriteData(ByVal iAddr As Integer, ByVal iCount As Integer, ByVal iText As Integer)
        Dim iColSel As Integer
        Dim iASCII As Integer
        Dim sInputByte As String
        Dim sSingleByte As String
        Dim sConvertedDecToHex As String
        Dim sConvertedHexToStrAry As String
        Dim sBody As String = ""
        Dim iAlias As Integer

        sInputByte = ""
        For iAlias = 0 To iCount - 1
            sBody = ""
            If iText = 1 Then
                ' Appending eight spaces and taking the left 8 fixes every alias at exactly 8
                ' characters. "Pump" becomes "Pump    ", and longer text is cut to its first 8
                ' characters.
                sInputByte = Microsoft.VisualBasic.Left(txtDIAlias(iAlias).Text & "        ", 8)
            ElseIf iText = 3 Then
                sInputByte = Microsoft.VisualBasic.Left(txtAIAlias(iAlias).Text & "        ", 8)
            ElseIf iText = 4 Then
                sInputByte = Microsoft.VisualBasic.Left(txtAQAlias(iAlias).Text & "        ", 8)
            End If
            ' Each character code becomes one 4-digit hex register value. "A" (65) gives Hex "41",
            ' "000" & "41" = "00041", and the right 4 digits give "0041". A space gives "0020", so
            ' `sBody` is always 32 hex digits.
            For iColSel = 1 To 8
                sSingleByte = Mid(sInputByte, iColSel, 1)
                iASCII = Asc(sSingleByte)

                ' Convert to hexadecimal value with 4 digitals
                sConvertedDecToHex = Microsoft.VisualBasic.Right("000" & Hex(iASCII), 4)

                sBody = sBody & sConvertedDecToHex
            Next

            If _useTcp = True Then
                ' Slots are 10 registers apart although only 8 are written. The third AI alias
                ' goes to &H587 + 2 × 10 = &H59B. The returned string is stored but not checked
                ' here; success is judged by the caller from `g_strErrMessage`.
                sConvertedHexToStrAry = Modbus10H_TCP(g_iStation, iAddr + iAlias * 10, 8, sBody)
            Else
                sConvertedHexToStrAry = Modbus10H_RTU(g_iStation, iAddr + iAlias * 10, 8, sBody)
            End If
            ' A 10 ms pause follows every alias write, so the requests are spaced out rather than
            ' sent back to back.
            System.Threading.Thread.Sleep(10)
        Next
    End Sub
End Class
