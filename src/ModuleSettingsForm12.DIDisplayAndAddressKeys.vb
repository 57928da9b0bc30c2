' Polls a Modbus module, over TCP framing or RTU framing, and shows its digital inputs as bulb
' images, and when a UDP link keeps reporting errors it reads the module's IP, mask and gateway
' registers back into the address boxes. The remaining handlers make the four-part address boxes
' behave as one field, with arrow-key movement between parts, digit-only typing, auto-advance
' after three digits and a cap of 255 on leaving. State is shared through two flags:
' m_flgWritingIP is raised while DisplayDIDO fills the boxes, and m_flgBypassScanIP is raised by
' user edits to the IP boxes and makes DisplayDIDO skip the readback.
Imports System.Threading
Imports System.Net.Sockets
Imports System.Management

Partial Public Class ModuleSettingsForm12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while DisplayDIDO writes the IP, mask and gateway boxes, so the txtIP TextChanged
    ''' handlers can tell that fill from typing and neither set the bypass flag nor move focus.
    ''' </summary>
    Private m_flgWritingIP As Boolean

    ''' <summary>
    ''' Counters m_iErrCount, m_iMonitorCount and m_iDHCPcount persist between calls, so the
    ''' behaviour depends on calling this repeatedly: identity checks, reconnects and address
    ''' readbacks each happen once per several calls rather than on every call.
    ''' </summary>
    Private Sub DisplayDIDO()
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        Dim sDI() As String
        Dim sLen As Integer = -1
        Dim sHighByte As String
        Dim sLowByte As String
        Dim sAllString As String
        Dim sReturnFromModule As String
        Dim sLab1 As String
        Dim sLab2 As String
        Dim sLab3 As String
        Dim sLab4 As String

        ' Errors from every later step are swallowed and execution continues, and the serial check
        ' below depends on this because it reads Err.Number after the Discard calls instead of
        ' catching an exception.
        On Error Resume Next

        ' Ethernet
        If g_isEthernetConnected Then

            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then

                If g_strErrMessage <> "OK" Then

                    ' A non-OK message increments the counter, so with the counter starting at 0
                    ' the sixth consecutive failing call reaches 5 and closes and reopens the TCP
                    ' client, while any OK message resets the count.
                    If m_iErrCount >= 5 Then
                        ' Disconnected TCP Client and reconnect TCP Client
                        g_TcpClient.Close()
                        g_TcpClient = Nothing

                        ' Prevent from freezing
                        g_iConnectTimeout = 200
                        ' The connect timeout is dropped to 200 only around this reconnect and
                        ' then restored from the Ethernet form's timeout box.
                        Dim sTempErr2 As String = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)

                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If

                Else
                    m_iErrCount = 0
                End If
            End If

            ' For UDP clients with a pending error, the input read is skipped entirely and control
            ' jumps to the address readback at NextStep.
            If g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                If g_strErrMessage <> "OK" Then
                    GoTo NextStep
                End If
            End If

        End If


        ' COM
        If Not g_isEthernetConnected Then
            ' Clearing both serial buffers keeps leftover bytes from an earlier exchange out of
            ' this reply; on a port that is not open these calls raise, which shows up as
            ' Err.Number > 0 and is reported as a COM disconnection.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        sReturnFromModule = ""

        g_iSignalFrom = 1
        sLen = -1

        ' The identity check runs once per five calls: values -1 to 4 only count up, and when the
        ' count is 5 (or anything else) it resets to 1 and the module is queried.
        If m_iMonitorCount > -1 And m_iMonitorCount < 5 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1

            ' g_sLog is set before each request to characters 2 to 5 of the group box caption plus
            ' a step tag (Display1, Display2, Display3).
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"

            ' Reads two holding registers starting at 210 (function 03), and the reply is judged
            ' by IsModuleMatched.
            If _useTcp Then
                ' TCP
                g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
            Else
                ' RTU or Com
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying = True Then
                Exit Sub
            End If

            If Not g_isEthernetConnected Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If

            ' A pending command takes priority: the flag is cleared, TimerSearch is re-enabled and
            ' this poll returns without touching the display.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' Mismatches are tolerated one at a time: calls 1 to 5 in a row just return, and from
            ' the sixth consecutive mismatch the status becomes "Disconnected" and
            ' ClearDIDOForTimeout clears the display.
            If IsModuleMatched(g_sModule) Then
                m_flgPass = True
                m_iLabelMismatched = 0
            Else
                m_flgPass = False
                m_iLabelMismatched = m_iLabelMismatched + 1
                If m_iLabelMismatched > 5 Then
                    g_strErrMessage = "Disconnected"
                    ClearDIDOForTimeout(g_strErrMessage)
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If

        End If

        ' On calls between identity checks, m_flgPass still holds the result of the last check.
        If Not m_flgPass Then
            Exit Sub
        End If

        ' One element per input channel, each holding a single "0" or "1" character.
        ReDim sDI(_diChannelCount - 1)


        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"

        ' Reads _diChannelCount coils from address 0 (function 01), and the reply comes back as
        ' hex characters, two per byte.
        If _useTcp Then
            ' TCP
            sReturnFromModule = Modbus01H_TCP(g_iStation, 0, _diChannelCount, False)
        Else
            ' RTU or Com
            sReturnFromModule = Modbus01H_RTU(g_iStation, 0, _diChannelCount, False)
        End If

        If g_flgStopQuerying = True Then
            Exit Sub
        End If

        If Not g_isEthernetConnected Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' With up to eight channels the reply is one byte, and an empty reply is taken as "00", so
        ' every bulb shows off.
        If _diChannelCount <= 8 Then

            If sReturnFromModule = "" Then
                sReturnFromModule = "00"
            End If

            If sReturnFromModule <> "" Then
                txtDI.Text = "0x" & sReturnFromModule
            Else
                If Not g_isEthernetConnected Then
                    txtDI.Text = ""
                End If
            End If
            ' Prefix to convert to Bin
            sReturnFromModule = HexToBin(sReturnFromModule)
            ' Reverse puts the last character HexToBin produces first, because the loop below
            ' reads channel 0 from the first character.
            sReturnFromModule = Reverse(sReturnFromModule)

        Else

            ' With more than eight channels the reply is two bytes, low channels first, and an
            ' empty reply is taken as "0000".
            If sReturnFromModule = "" Then
                sReturnFromModule = "0000"
            End If

            sLowByte = Mid(sReturnFromModule, 1, 2)
            sHighByte = Mid(sReturnFromModule, 3, 2)


            If sReturnFromModule <> "" Then
                ' The box shows the high byte first; a reply of "3412" is displayed as 0x1234.
                txtDI.Text = "0x" & sHighByte & sLowByte
            Else
                If Not g_isEthernetConnected Then
                    txtDI.Text = ""
                End If
            End If
            ' Prefix to convert to Bin
            sLowByte = HexToBin(sLowByte)
            sLowByte = Reverse(sLowByte)

            sHighByte = HexToBin(sHighByte)
            sHighByte = Reverse(sHighByte)

            ' Each byte is reversed on its own and the low byte is placed first, so channel i is
            ' always character i + 1 of the combined string.
            sReturnFromModule = sLowByte & sHighByte

        End If

        ' A "0" shows image 1 with Tag "0" and a "1" shows image 0 with Tag "1"; any other
        ' character, including the empty string Mid returns past the end of a short reply, leaves
        ' that picture as it was.
        For i = 0 To _diChannelCount - 1
            sDI(i) = Mid(sReturnFromModule, i + 1, 1)

            If g_flgStopQuerying = True Then
                Exit Sub
            End If

            If sDI(i) = "0" Then
                _diPictures(i).Image = ImageBulb.Images.Item(1)
                _diPictures(i).Tag = "0"
            ElseIf sDI(i) = "1" Then
                _diPictures(i).Image = ImageBulb.Images.Item(0)
                _diPictures(i).Tag = "1"
            End If

            ' The End statement terminates the whole application at once.
            If g_flgEnd = True Then
                End
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

        Exit Sub

' Reached only through the GoTo from the UDP error case.
NextStep:

        If g_isEthernetConnected Then

            ' An edit of the address boxes sets this flag. While it is set, the readback is skipped
            ' and the counter is simply zeroed.
            If m_flgBypassScanIP = True Then
                GoTo ResetDHCPCount
            End If

            If DhcpOption.Checked = True Or True Then

                ' The first four calls that get here return at once, and the fifth reads the
                ' addresses; ResetDHCPCount then zeroes the counter, so a readback happens once
                ' per five such calls.
                m_iDHCPcount = m_iDHCPcount + 1
                If m_iDHCPcount < 5 Then

                    Exit Sub

                Else

                    g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"

                    ' Reads twelve holding registers starting at 499.
                    If _useTcp Then
                        ' TCP
                        sReturnFromModule = Modbus03H_TCP(g_iStation, 499, 12, False)
                    Else
                        ' RTU
                        sReturnFromModule = Modbus03H_RTU(g_iStation, 499, 12, False)
                    End If

                    ' Twelve registers at four hex characters each. A shorter reply leaves the boxes as they are.
                    If Len(sReturnFromModule) < 48 Then
                        GoTo ResetDHCPCount
                    End If

                    ' Each octet sits in its own register as four hex characters: registers one to
                    ' four give the IP, five to eight the mask and nine to twelve the gateway. For
                    ' example "00C0" becomes Val("&H00C0") = 192.
                    sAllString = Mid(sReturnFromModule, 1, 16)
                    sLab1 = Mid(sAllString, 1, 4)
                    sLab2 = Mid(sAllString, 5, 4)
                    sLab3 = Mid(sAllString, 9, 4)
                    sLab4 = Mid(sAllString, 13, 4)

                    ' Raising the flag before the writes keeps the txtIP TextChanged handlers from
                    ' treating this fill as a user edit.
                    m_flgWritingIP = True
                    txtIP1.Text = Val("&H" & sLab1)
                    txtIP2.Text = Val("&H" & sLab2)
                    txtIP3.Text = Val("&H" & sLab3)
                    txtIP4.Text = Val("&H" & sLab4)

                    sAllString = Mid(sReturnFromModule, 17, 16)
                    sLab1 = Mid(sAllString, 1, 4)
                    sLab2 = Mid(sAllString, 5, 4)
                    sLab3 = Mid(sAllString, 9, 4)
                    sLab4 = Mid(sAllString, 13, 4)

                    txtMask1.Text = Val("&H" & sLab1)
                    txtMask2.Text = Val("&H" & sLab2)
                    txtMask3.Text = Val("&H" & sLab3)
                    txtMask4.Text = Val("&H" & sLab4)

                    sAllString = Mid(sReturnFromModule, 33, 16)
                    sLab1 = Mid(sAllString, 1, 4)
                    sLab2 = Mid(sAllString, 5, 4)
                    sLab3 = Mid(sAllString, 9, 4)
                    sLab4 = Mid(sAllString, 13, 4)

                    txtGway1.Text = Val("&H" & sLab1)
                    txtGway2.Text = Val("&H" & sLab2)
                    txtGway3.Text = Val("&H" & sLab3)
                    txtGway4.Text = Val("&H" & sLab4)
                    m_flgWritingIP = False

                End If

            End If
        End If

' Reached after a readback, after a short reply, or when a user edit has set the bypass flag.
ResetDHCPCount:
        m_iDHCPcount = 0
    End Sub


    ''' <summary>
    ''' Raises a to the whole power b by repeated multiplication and returns a Single. b = 0 gives 1
    ''' and b = 3 with a = 2 gives 2*2*2 = 8. A negative b first builds the positive power and then
    ''' inverts it: a = 2, b = -2 multiplies once to get 4 and returns 0.25.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        If b = 0 Then
            Return 1
        ElseIf b = 1 Then
            Return a
        Else
            GetPow = a
            If b > 0 Then
                Dim i As Long
                For i = 1 To b - 1
                    GetPow = GetPow * a
                Next i
            Else
                Dim i As Long
                For i = -1 To b + 1 Step -1
                    GetPow = GetPow * a
                Next i
                GetPow = 1 / GetPow
            End If
        End If
    End Function


    Private Sub cboProtocolEthernet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolEthernet.KeyPress
        ' Replacing every typed character with Chr(0) discards it, so the protocol can only be
        ' chosen from the list.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Right arrow with the caret at the end of the text jumps to the start of the next part. The
    ''' first part handles only Right and the last part only Left.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Left Then
            ' Left arrow with the caret at position 0 jumps to the end of the previous part.
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        End If
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        End If
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        ' Backspace (code 8) and the digits 0 to 9 pass through; any other character becomes
        ' Chr(0), which the TextBox ignores.
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Val reads the leading digits, so "300" is cut to "255", while an empty box evaluates to 0
    ''' and is left empty.
    ''' </summary>
    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        ' Check the range of the entered value
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    ''' <summary>
    ''' A typed change raises m_flgBypassScanIP so DisplayDIDO stops overwriting the boxes, and a
    ''' third digit moves focus to the next part.
    ''' </summary>
    Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP2.Focus()
        End If
    End Sub

    Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP3.Focus()
        End If
    End Sub

    Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP4.Focus()
        End If
    End Sub

    Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        If m_flgWritingIP Then Exit Sub
        m_flgBypassScanIP = True
        ' Three digits in the last IP part move focus on to the first mask part.
        If Len(sender.Text) = 3 Then
            txtMask1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same arrow-key movement as the IP boxes, here across the four mask parts.
    ''' </summary>
    Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask2.Focus()
                txtMask2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask1.Focus()
                txtMask1.SelectionStart = Len(txtMask1.Text)
            End If
        End If
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask3.Focus()
                txtMask3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
        ' Cursor moved to the next textbox on arrow-right pressed at the end of the text box
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask2.Focus()
                txtMask2.SelectionStart = Len(txtMask2.Text)
            End If
        End If
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask4.Focus()
                txtMask4.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask3.Focus()
                txtMask3.SelectionStart = Len(txtMask3.Text)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same digit-and-backspace filter as the IP boxes.
    ''' </summary>
    Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
        If Not (Asc(e.KeyChar) = 8) Then
            ' Allow only the numeric key
            If Not (Asc(e.KeyChar) >= Asc("0") And _
            Asc(e.KeyChar) <= Asc("9")) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mask parts are capped at 255 in the same way as the IP parts.
    ''' </summary>
    Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
        ' Check the range of the entered value
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

End Class
