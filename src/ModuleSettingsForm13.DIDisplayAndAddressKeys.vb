' Polls a Modbus station for a set of input bits and shows them as bulb images and as hex text,
' and keeps the IP address and mask boxes to digits and values up to 255 while moving focus
' between them. DisplayDIDO first checks the link (reconnecting TCP after repeated errors, or
' marking a lost COM port), checks the module's identity on a five-call cycle, then reads the bits
' and maps each onto DiIndicators. It shares state with the rest of the form through fields such
' as m_iErrCount, m_iMonitorCount and m_flgPass, and through global flags like g_flgCmdPressing
' and g_flgStopQuerying, any of which can end a pass early. The address boxes chain left and right
' through KeyDown and TextChanged handlers, and the last IP box leads on to txtMask1.
Partial Public Class ModuleSettingsForm13
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDIDO()
        ' Returns at once, touching nothing, when g_sGartatiaKey holds exactly the text
        ' "GartatiaKey".
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim myArr() As String
        Dim iARID As Integer = -1
        Dim sR As String
        Dim sR1, sR2 As String
        ' From here on a runtime error does not throw; execution carries on at the next statement,
        ' and the serial branch below inspects Err.Number to detect a failed port.
        On Error Resume Next

        Dim NotError0 As Boolean, NotError1 As Boolean
        ' For TCP the check works from the previous call's result: any "OK" resets the error
        ' counter, and each non-OK call adds one to it.
        If g_isEthernetConnected = True Then
            '============================================
            ' MODBUS TCP
            '============================================
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                NotError0 = True
            Else
                NotError0 = False
            End If

            If NotError0 = True Then        'g_strClientType = "TCP_RTU" Or "TCP"
                If g_strErrMessage <> "OK" Then
                    ' With the counter starting at 0, five failing calls raise it to 5, and the
                    ' sixth closes the socket, reconnects and resets the count to 0.
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()      'New one created when timeout
                        g_TcpClient = Nothing

                        ' The short 200 ms timeout applies only to this reconnect attempt, so it
                        ' must be set before the call. The user's value from the Ethernet form, or
                        ' the earlier value if that box holds no number, is restored right after.
                        Dim iPrevTimeout As Integer = g_iConnectTimeout
                        g_iConnectTimeout = 200
                        sR = ConnectTcpClient(_ipAddress, m_sServerIP, False)
                        If Not Integer.TryParse(frmEthernet.txtTimeoutConnect.Text, g_iConnectTimeout) Then g_iConnectTimeout = iPrevTimeout

                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                Else
                    m_iErrCount = 0
                End If

            Else
                '============================================
                ' MODBUS UDP
                '============================================
                If g_strClientType = "UDP_RTU" Or g_strClientType = "UDP" Then
                    NotError1 = True
                Else
                    NotError1 = False
                End If

                If NotError1 = True Then        'g_strClientType = "UDP_RTU" Or "UDP"
                    If g_strErrMessage <> "OK" Then
                    End If
                End If
            End If
        Else
            If g_isEthernetConnected = False Then
                ' If discarding either buffer failed, On Error Resume Next leaves a positive
                ' Err.Number, which is taken to mean the COM port is gone.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

        ' g_iSignalFrom is set to 1 before any request in this pass is sent.
        sR = ""
        g_iSignalFrom = 1           '=0: from ctrlbreak, 1: from modXXXX xmit
        iARID = -1

        ' The module check runs only when the counter is outside 0 to 4. From 1 the calls go 1→2,
        ' 2→3, 3→4, 4→5, and at 5 it resets to 1 and checks, so one call in five checks. A value
        ' such as -1 makes the very next call check.
        If m_iMonitorCount > -1 And m_iMonitorCount < 5 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1

            ' g_sLog is set to characters 2 to 5 of the group box caption plus a step name, so
            ' that each request is tagged before it is sent.
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
            If _useTcp = True Then
                ' Reads two registers from address 210. The reply is kept in g_sModule and
                ' compared with the expected module below.
                g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            End If

            If g_flgStopQuerying = True Then Exit Sub
            If g_isEthernetConnected = False Then
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
            '----------------------------------
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True

                Exit Sub
            End If

            If IsModuleMatched(g_sModule) = True Then
                m_flgPass = True
                m_iLabelMismatched = 0
            Else
                m_flgPass = False
                m_iLabelMismatched = m_iLabelMismatched + 1
                If m_iLabelMismatched > 5 Then
                    g_strErrMessage = "Disconnected" 'module not matched
                    ClearDIDOForTimeout(g_strErrMessage)
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If

        End If
        If m_flgPass = False Then Exit Sub
        ' One slot per input. If _diCount is 0, the array is empty and the loop below does not
        ' run.
        ReDim myArr(_diCount - 1)
        'DI
        If Not TimerSearch.Enabled Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If _useTcp = True Then
            ' Asks for _diCount points starting at address 0. The reply is expected as hex text,
            ' two characters per byte.
            sR = Modbus01H_TCP(g_iStation, 0, _diCount, False)
        Else
            sR = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        End If

        If g_flgStopQuerying = True Then Exit Sub
        If g_isEthernetConnected = False Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        '----------------------------------
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True

            Exit Sub
        End If

        ' Up to eight inputs fit in one byte. An empty reply is replaced by zeros, so every
        ' indicator drops to the off image rather than keeping stale state.
        If _diCount <= 8 Then
            If sR = "" Then sR = "00"

            If sR <> "" Then txtDI.Text = "0x" & sR Else If g_isEthernetConnected = False Then txtDI.Text = ""

            sR = HexToBin(sR)
            sR = Reverse(sR)
        Else
            If sR = "" Then sR = "0000"
            ' For more than eight inputs the reply is split into two bytes. The box shows them
            ' swapped: a reply of "1234" is displayed as "0x3412". Bits are still built in reply
            ' order, first byte first.
            sR1 = Mid$(sR, 1, 2) : sR2 = Mid$(sR, 3, 2)

            If sR <> "" Then txtDI.Text = "0x" & sR2 & sR1 Else If g_isEthernetConnected = False Then txtDI.Text = ""

            ' Each byte goes through HexToBin and Reverse separately before the two are joined, so
            ' character i+1 of sR is read as input i.
            sR1 = HexToBin(sR1)
            sR1 = Reverse(sR1)

            sR2 = HexToBin(sR2)
            sR2 = Reverse(sR2)

            sR = sR1 & sR2
        End If

        ' A "0" shows Images(1) and a "1" shows Images(0), and Tag keeps the same digit. Any other
        ' character, including the empty text Mid$ returns past the end of sR, leaves that
        ' indicator unchanged.
        For i As Integer = 0 To _diCount - 1     '0 To 7
            myArr(i) = Mid$(sR, i + 1, 1)
            If g_flgStopQuerying = True Then Exit Sub

            If myArr(i) = "0" Then
                DiIndicators(i).Image = ImageBulb.Images(1)
                DiIndicators(i).Tag = "0"
            ElseIf myArr(i) = "1" Then
                DiIndicators(i).Image = ImageBulb.Images(0)
                DiIndicators(i).Tag = "1"
            End If
            ' End stops the whole program immediately, without the form's normal closing.
            If g_flgEnd = True Then End
            '------------------------------------

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True

                Exit Sub
            End If
            '------------------------------------
        Next i

    End Sub

    ''' <summary>
    ''' Computes a to the power b by repeated multiplication in Single. With a=2 and b=3, res starts
    ''' at 2 and the loop runs twice, giving 8. For a negative b the loop runs |b|-1 times and the
    ''' result is inverted: b=-2 gives 1/4=0.25, and b=-1 runs no loop and gives 1/2.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        If b = 0 Then Return 1
        If b = 1 Then Return a

        Dim res As Single = a
        If b > 0 Then
            For i As Long = 1 To b - 1
                res *= a
            Next i
        Else
            For i As Long = -1 To b + 1 Step -1
                res *= a
            Next i
            res = 1 / res
        End If
        Return res
    End Function
    Private Sub cboProtocolEthernet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolEthernet.KeyPress
        ' Swallows every keystroke by replacing it with the null character, so the protocol combo
        ' box cannot be typed into and only a list choice changes it.
        e.KeyChar = ""
    End Sub

    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        ' Right arrow with the caret at the end of the text jumps to the start of the next box.
        ' Left arrow with the caret at position 0 jumps to the end of the previous box. Together
        ' these let the caret move across all four IP boxes as if they were one field.
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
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
        ' Only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) get through. Any other
        ' key is turned into the null character and dropped.
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        ' Val reads the leading number, so "300" becomes 255. Since only digits can be typed, no
        ' lower bound is needed, and an empty box gives 0 and stays as it is.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

    Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        ' Any edit sets m_flgBypassScanIP. Once a box holds three characters, focus moves to the
        ' next one.
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then txtIP2.Focus()
    End Sub

    Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then txtIP3.Focus()
    End Sub

    Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then txtIP4.Focus()
    End Sub

    Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        m_flgBypassScanIP = True
        ' The fourth IP box hands focus to the first mask box, so typing runs straight on from the
        ' address into the mask.
        If Len(sender.Text) = 3 Then txtMask1.Focus()
    End Sub

    ''' <summary>
    ''' The mask boxes use the same caret-edge arrow navigation as the IP boxes. txtMask4 has no
    ''' Right-arrow jump.
    ''' </summary>
    Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask2.Focus()
                txtMask2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask1.Focus()
                txtMask1.SelectionStart = Len(txtMask1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask3.Focus()
                txtMask3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtMask2.Focus()
                txtMask2.SelectionStart = Len(txtMask2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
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

    Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
        ' Same digit-and-backspace filter as the IP boxes.
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
        If Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57) Then Exit Sub
        e.KeyChar = ""
    End Sub

    Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
        ' Clamps the first mask octet to at most 255 when focus leaves, as is done for the IP
        ' octets.
        If Val(sender.Text) > 255 Then sender.Text = "255"
    End Sub

End Class
