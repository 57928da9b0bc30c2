' Drives the network settings and analog offset parts of the settings form. SetLayout fills the
' address, port and ID boxes for the chosen mode and then calls SetIP, which enables, hides or
' greys those boxes from the DHCP choice, the update flag and the mode combo box. The offset
' buttons read or write four consecutive holding registers starting at 225 over Modbus TCP, RTU or
' ASCII. Each register holds a signed 16-bit value in hundredths, which GetReadValue and
' GetWriteValue convert to and from decimal text. ConnectTcpClient opens the shared g_TcpClient
' while a second thread running CheckConnect closes it if it has not connected within the timeout.
Imports System.Threading

Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the network boxes for "AP" (fixed values, locked) or "Remote" (values from the form's
    ''' stored fields, editable only when g_flgUpdate is set); any other mode leaves the boxes as
    ''' they are. SetIP must run last because it reads the optDHCP state set here.
    ''' </summary>
    Private Sub SetLayout(ByVal sMode As String)
        Dim iEnabled As Boolean
        Select Case sMode
            Case "AP"
                txtID.Enabled = False : ToolTip1.SetToolTip(txtID, "")
                optDHCP.Enabled = False
                optUseIP.Enabled = False
                optDHCP.Checked = False
                optUseIP.Checked = True
                ' Integer literals and the stored numeric fields are converted to text implicitly
                ' on assignment.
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
                ' iEnabled is only assigned in this branch; the AP branch locks the fields with
                ' literal False instead.
                iEnabled = g_flgUpdate
                txtID.Enabled = iEnabled : ToolTip1.SetToolTip(txtID, "1~255")
                optDHCP.Enabled = iEnabled
                optUseIP.Enabled = iEnabled
                optDHCP.Checked = _useDhcp
                optUseIP.Checked = m_flgUseIP
                txtIP1.Text = _ipOctet1
                txtIP2.Text = _ipOctet2
                txtIP3.Text = _ipOctet3
                txtIP4.Text = _ipOctet4
                txtMask1.Text = m_iMask1
                txtMask2.Text = m_iMask2
                txtMask3.Text = m_iMask3
                txtMask4.Text = m_iMask4
                txtGway1.Text = m_iGway1
                txtGway2.Text = m_iGway2
                txtGway3.Text = m_iGway3
                txtGway4.Text = m_iGway4

                txtID.Text = _moduleId
                txtLPort.Text = m_iLPort
                txtRPort.Text = m_iRPort
                txtLPort.Enabled = iEnabled
                txtRPort.Enabled = iEnabled
        End Select
        SetIP()
    End Sub

    Private Sub SetIP()
        ' With DHCP the mask and gateway boxes are hidden and the IP boxes stay visible but
        ' disabled. Otherwise all three groups are shown, and they are editable only in update
        ' mode while cboMode does not read "AP". The combo box text is checked here, not the mode
        ' passed to SetLayout.
        If optDHCP.Checked Then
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

    ''' <summary>
    ''' Accepts the decimal separator, a minus sign, backspace (code 8) and digits 0 to 9, and
    ''' overwrites KeyChar for every other key. The separator and minus can still be typed more than
    ''' once or at any position, so cmdUpdateMisc_Click checks each box with IsNumeric before
    ''' writing.
    ''' </summary>
    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not ((Asc(e.KeyChar) = 8) OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not ((Asc(e.KeyChar) = 8) OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not ((Asc(e.KeyChar) = 8) OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not ((Asc(e.KeyChar) = 8) OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' From here on, errors are not raised, so a failure to clear the serial buffers is
        ' detected only through Err.Number.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        Dim flgRead As Boolean = ReadMisc(False)
        ' SettingParams runs whether or not the read succeeded; only the information box depends
        ' on the result.
        SettingParams(TimerSearch)
        If Not flgRead Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' Returns False without touching the boxes if an earlier call left g_strErrMessage at anything
    ''' but "OK". With flgAlarm set, a failed read also shows the error in a message box.
    ''' </summary>
    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False
        Dim sResponse As String = ""
        Dim sHex As String
        If _useTcp Then
            sResponse = Modbus03H_TCP(g_iStation, 225, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                sResponse = Modbus03H_RTU(g_iStation, 225, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sResponse = Modbus03H_ASCII(g_iStation, 225, 4, False)
            End If
        End If
        ' A lost COM port is reported through this exact message text, and the selected module's
        ' nodes are then removed from the tree.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If
        If g_strErrMessage <> "OK" OrElse sResponse = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Return False
        End If
        ' The response is treated as four hex characters per register, so box i gets characters
        ' i*4+1 to i*4+4; for example, box 2 gets characters 9 to 12. txtAIOffset needs four
        ' entries to match the four registers read.
        For i As Integer = 0 To UBound(txtAIOffset)
            sHex = Mid(sResponse, (i * 4) + 1, 4)
            txtAIOffset(i).Text = GetReadValue(sHex)
        Next i
        Return True
    End Function

    ''' <summary>
    ''' Turns a register value in hundredths into signed decimal text. Values up to 32767 are
    ''' positive; larger ones are two's complement negatives. For example, 1234 gives 12.34, 5 gives
    ''' 0.05 and 0 gives 0.00. 65486 becomes 65536 - 65486 = 50, which gives 0.50 and then -0.50.
    ''' </summary>
    Private Function GetReadValue(ByVal sHex As String) As String 'AIOffset
        Dim iValue As Integer = GetHexValue(sHex)
        Dim iLen As Integer
        Dim sReturn As String
        If iValue <= 32767 Then
            sReturn = iValue
            iLen = Len(CStr(iValue))
            If iLen = 1 Then
                sReturn = "0" & g_sDecimalSeparator & "0" & sReturn
            ElseIf iLen = 2 Then
                sReturn = "0" & g_sDecimalSeparator & sReturn

            Else
                sReturn = iValue \ 100 & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sReturn, 2)
            End If
        Else
            iValue = &H10000 - iValue
            sReturn = iValue
            iLen = Len(CStr(iValue))
            If iLen = 1 Then
                sReturn = "0" & g_sDecimalSeparator & "0" & sReturn
            ElseIf iLen = 2 Then
                sReturn = "0" & g_sDecimalSeparator & sReturn

            Else
                sReturn = iValue \ 100 & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sReturn, 2)
            End If
            sReturn = "-" & sReturn
        End If
        Return sReturn
    End Function

    ''' <summary>
    ''' Inverse of GetReadValue: scales by 100 and, for negatives, stores 65536 minus the magnitude.
    ''' For example, 1.5 gives 150, written as "0096", and -0.5 gives 65536 - 50 = 65486, written as
    ''' "FFCE". The caller passes box text, which is converted to Single implicitly; the
    ''' Single-to-Integer assignment rounds rather than truncates.
    ''' </summary>
    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim iValue As Integer
        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            iValue = sngWrite * 100
        Else
            sngWrite *= -1
            iValue = sngWrite * 100
            iValue = &H10000 - iValue
        End If
        ' Prefixing zeros and keeping the right four characters pads the hex to exactly four
        ' digits.
        GetWriteValue = Microsoft.VisualBasic.Right("000" & Hex(iValue), 4)
    End Function

    Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
        Dim sResponse As String, sHex As String
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' The write is refused when isInNormalMode reports the device in that state.
        If isInNormalMode() Then SettingForUpdateOK(LoadLangString("0922"), 48, TimerSearch, True) : Exit Sub

        ' Every box is checked with IsNumeric before any CDbl in the next loop, so CDbl cannot
        ' fail on non-numeric text.
        For i As Integer = 0 To UBound(txtAIOffset)
            If Not IsNumeric(txtAIOffset(i).Text) Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i
        For i As Integer = 0 To UBound(txtAIOffset)
            ' The range -327.67 to 327.67 is what one signed 16-bit register in hundredths can
            ' hold, and it matches the positive limit in GetWriteValue.
            If CDbl(txtAIOffset(i).Text) < -327.67 OrElse CDbl(txtAIOffset(i).Text) > 327.67 Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator _
                       & "67" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

        sHex = ""
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Joins four 4-digit hex values into one 16-character block for a single multi-register
        ' write at 225.
        For i As Integer = 0 To UBound(txtAIOffset)
            sHex &= GetWriteValue(txtAIOffset(i).Text)
        Next i
        If _useTcp Then
            sResponse = Modbus10H_TCP(0, 225, 4, sHex)
        ElseIf g_sProtocol = "ASCII" Then
            sResponse = Modbus10H_ASCII(0, 225, 4, sHex)
        Else
            sResponse = Modbus10H_RTU(0, 225, 4, sHex)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If g_strErrMessage <> "OK" OrElse sResponse = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If
        ' After a short pause the offsets are read back, so the boxes show what the device holds
        ' rather than what was typed.
        System.Threading.Thread.Sleep(100)
        ReadMisc(False)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Runs on its own thread and captures g_TcpClient as it was when the thread started. After
    ''' g_iConnectTimeout milliseconds it closes that client if it is still unconnected. The pending
    ''' Connect call in ConnectTcpClient then fails, and one of its Catch blocks returns the
    ''' message. Errors from Close are ignored.
    ''' </summary>
    Private Sub CheckConnect()
        Dim client As Net.Sockets.TcpClient = g_TcpClient
        Thread.Sleep(g_iConnectTimeout)
        On Error Resume Next
        If Not client.Connected Then client.Close()
    End Sub

    Private Function ConnectTcpClient(ByVal sIP As String, ByVal sServerIP As String, ByVal flgAction As Boolean) As String
        ' Port parsing and endpoint creation happen outside the Try, so a malformed port or local
        ' IP throws to the caller instead of returning a message.
        Dim iPortTx As Integer = Integer.Parse(m_sPortTx)
        ' Port 0 binds the client to the given local address and lets the system choose the local
        ' port.
        Dim localEP As Net.IPEndPoint = New Net.IPEndPoint(Net.IPAddress.Parse(sIP), 0)
        Try
            g_TcpClient = Nothing
            g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)
            g_TcpClient = New System.Net.Sockets.TcpClient(localEP)
            ' The watchdog is started before the blocking Connect, since Connect itself is given
            ' no timeout here.
            Dim plsConnect As Thread = New Thread(AddressOf CheckConnect)
            plsConnect.Start()
            g_TcpClient.Connect(sServerIP, iPortTx)
            g_TcpClient.NoDelay = False
        Catch ex1 As ThreadAbortException
            g_iDisconnectedCount = 10
            Return ex1.Message
        Catch ex2 As ArgumentOutOfRangeException
            g_iDisconnectedCount = 10
            Return ex2.Message
        Catch ex3 As Net.Sockets.SocketException
            g_iDisconnectedCount = 10
            Return ex3.Message
        Catch ex As Exception
            g_iDisconnectedCount = 10
            Return ex.Message
        End Try
        Return "OK"
    End Function

    ''' <summary>
    ''' Reads one register at 223 and returns True only when it reads "0001". An empty or failed
    ''' response counts as False, so the update is not blocked by it.
    ''' </summary>
    Private Function isInNormalMode() As Boolean
        Dim sResponse As String

        If _useTcp Then
            sResponse = Modbus03H_TCP(g_iStation, 223, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sResponse = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            sResponse = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If
        Return IIf(sResponse = "0001", True, False)
    End Function

    ''' <summary>
    ''' Reads the same register as isInNormalMode but also reports problems: an empty response shows
    ''' g_strErrMessage and a "0001" response shows the refusal text. Both return False, and any
    ''' other response returns True.
    ''' </summary>
    Private Function isInitMode() As Boolean
        Dim sResponse As String

        If _useTcp Then
            sResponse = Modbus03H_TCP(g_iStation, 223, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sResponse = Modbus03H_RTU(g_iStation, 223, 1, False)
            Else
                sResponse = Modbus03H_ASCII(g_iStation, 223, 1, False)
            End If
        End If

        If sResponse = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), 48, TimerSearch, True)
            Return False
        ElseIf sResponse = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), 48, TimerSearch, True)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Stores the selected analog tab so other code can read it from m_iSelectedTabIndex.
    ''' </summary>
    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub

    ''' <summary>
    ''' Copies the serial number without its dashes. Clipboard.SetText throws if the resulting text
    ''' is empty.
    ''' </summary>
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim sSN As String = lblSerialNumber.Text
        sSN = Replace(sSN, "-", "")
        Clipboard.SetText(sSN)
    End Sub
End Class
