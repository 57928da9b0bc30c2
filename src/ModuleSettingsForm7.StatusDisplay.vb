' Polls one module on a timer-driven cycle and refreshes the form's status display: digital input
' lamps, burn-out lamps, CJC and the analog grid of the selected tab. Each pass first checks the
' link: on TCP it counts failed replies and reconnects after repeated errors, and on serial a
' failing buffer discard means the COM port is gone. It then identifies the module, reads the
' input coils and then the burn-out coils, and shows each as hex text and per-channel bulb images.
' Between reads it checks shared flags: g_flgStopQuerying, a COM-disconnect message,
' g_flgCmdPressing and TimerSearch.Enabled. Any of these ends the pass early, so later reads in
' the same pass never run.
Imports System.Threading

Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    Private Sub DisplayDIDO()
        ' The whole refresh is skipped while g_sGartatiaKey still holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim asDi() As String
        Dim asDo() As String
        Dim sDI1 As String
        Dim sDI2 As String
        Dim sDI1Binary As String
        Dim sDI2Binary As String
        Dim sDO1 As String
        Dim sDO1Binary As String
        Dim sDO2Binary As String
        Dim sText As String
        Dim i As Integer
        Dim j As Integer
        Dim flgRTDs As Boolean = False
        Dim reply As String

        ' Errors are suppressed from here on, so failures show up only through Err.Number or
        ' g_strErrMessage.
        On Error Resume Next

        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                If g_strErrMessage <> "OK" Then
                    ' m_iErrCount grows by one per non-OK pass; once it reaches 5, the next non-OK
                    ' pass (the sixth in a row) closes the socket and reconnects.
                    If m_iErrCount >= 5 Then
                        g_TcpClient.Close()
                        g_TcpClient = Nothing

                        ' The reconnect uses a short 200 timeout, and the timeout is then restored
                        ' from the Ethernet form's text box so normal reads use the configured
                        ' value.
                        g_iConnectTimeout = 200
                        reply = ConnectTcpClient(m_sIP, m_sServerIP, False)
                        g_iConnectTimeout = Integer.Parse(frmEthernet.txtTimeoutConnect.Text)

                        m_iErrCount = 0
                    Else
                        m_iErrCount = m_iErrCount + 1
                    End If
                Else
                    m_iErrCount = 0
                End If
            End If
        Else
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()

                ' This only works because of On Error Resume Next: a closed or removed port makes
                ' the discard calls raise, leaving Err.Number set.
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If

        sDI1 = ""
        sDI2 = ""
        sDI1Binary = ""
        sDI2Binary = ""
        sDO1 = ""
        sDO1Binary = ""
        sDO2Binary = ""

        g_iSignalFrom = 1
        flgRTDs = False
        i = -1

        If _useTcp Then
            ' This reads two registers at 210 to identify the module. IsModuleMatched must
            ' accept the reply before any input is read.
            g_sModule = Modbus03H_TCP(g_iStation, 210, 2, False)
        Else
            If g_sProtocol = "RTU" Then
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
        End If

        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' A non-negative station is accepted as soon as the ID matches. A negative station also
        ' needs the serial settings in register 302 to match g_sSettings.
        If IsModuleMatched(g_sModule) Then
            If g_iStation >= 0 Then
                flgRTDs = True
            Else
                If TimerSearch.Enabled = False Then Exit Sub
                If _useTcp Then
                    sText = Modbus03H_TCP(g_iStation, 302, 2, False)
                Else
                    If g_sProtocol = "RTU" Then
                        sText = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sText = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                End If
                If g_flgStopQuerying Then Exit Sub
                ' Characters 3-4 of the reply give parity (00→n, 01→o, 02→e), compared with the
                ' first character of g_sSettings; characters 7-8 give stop bits (00→1, 01→2),
                ' compared with the fifth. For example, "n" in position 1 and "1" in position 5 of
                ' g_sSettings match a reply with "00" at both places.
                sDI2 = Mid$(sText, 3, 2)
                If sDI2 = "00" Then
                    sDI2 = "n"
                ElseIf sDI2 = "01" Then
                    sDI2 = "o"
                ElseIf sDI2 = "02" Then
                    sDI2 = "e"
                End If

                If sDI2 <> Mid$(g_sSettings, 1, 1) Then
                    GoTo ModuleIsIncorrect1219
                End If

                sDI2 = Mid$(sText, 7, 2)    'Stop bit
                If sDI2 = "00" Then
                    sDI2 = "1"
                ElseIf sDI2 = "01" Then
                    sDI2 = "2"
                End If

                If sDI2 <> Mid$(g_sSettings, 5, 1) Then
                    GoTo ModuleIsIncorrect1219
                End If
                flgRTDs = True
            End If
        Else
' A failed ID or settings check lands here and clears the display as a timeout.
ModuleIsIncorrect1219:

            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub

        End If

        ' One slot per input channel; m_iDI sets how many coils are read and how many lamps are
        ' updated.
        ReDim asDi(m_iDI - 1)
        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp Then
            sDI1 = Modbus01H_TCP(g_iStation, 0, m_iDI, False)
        Else
            ' Serial reads run only after a successful match and an OK last reply. Otherwise sDI1
            ' stays empty and is later shown as all zeros.
            If g_sProtocol = "RTU" And flgRTDs = True And g_strErrMessage = "OK" Then
                sDI1 = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
            ElseIf g_sProtocol = "ASCII" And flgRTDs = True And g_strErrMessage = "OK" Then
                sDI1 = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
            End If
        End If

        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to 8 channels fit in one byte. Wider inputs arrive low byte first: a reply "3412" is
        ' shown as "0x1234", while the bit string is built low byte then high byte, each reversed
        ' so that position i+1 is channel i.
        If m_iDI <= 8 Then
            If sDI1 = "" Then sDI1 = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sDI1
            Else
                txtDI.Text = ""
            End If
            sDI1 = HexToBin(sDI1)
            sDI1 = Reverse(sDI1)
        Else
            If sDI1 = "" Then sDI1 = "0000"
            sDI1Binary = Mid$(sDI1, 1, 2)   'Low byte
            sDI2Binary = Mid$(sDI1, 3, 2)   'High byte
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sDI2Binary & sDI1Binary
            Else
                txtDI.Text = ""
            End If
            sDI1Binary = HexToBin(sDI1Binary)
            sDI1Binary = Reverse(sDI1Binary)
            sDI2Binary = HexToBin(sDI2Binary)
            sDI2Binary = Reverse(sDI2Binary)
            sDI1 = sDI1Binary & sDI2Binary
        End If

        For i = 0 To m_iDI - 1
            asDi(i) = Mid$(sDI1, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub

            ' "0" shows image 1 and "1" shows image 0, and Tag records the state. Any other
            ' character, such as an empty Mid$ past the end of the string, leaves the lamp
            ' unchanged.
            If asDi(i) = "0" Then
                picDI(i).Image = ImageBulb.Images(1)
                picDI(i).Tag = "0"
            ElseIf asDi(i) = "1" Then
                picDI(i).Image = ImageBulb.Images(0)
                picDI(i).Tag = "1"
            End If

            ' g_flgEnd terminates the whole application here, in the middle of the loop.
            If g_flgEnd = True Then End

            ' A pending command button press re-enables TimerSearch and abandons the rest of this
            ' refresh.
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

        Next i

        ReDim asDo(m_iBurnOut - 1)
        If TimerSearch.Enabled = False Then Exit Sub

        If _useTcp Then
            ' Burn-out flags are read as coils starting at address 64, with one per m_iBurnOut
            ' channel.
            sDO1 = Modbus01H_TCP(g_iStation, 64, m_iBurnOut, False)
        Else
            If g_sProtocol = "RTU" And flgRTDs = True And g_strErrMessage = "OK" Then
                sDO1 = Modbus01H_RTU(g_iStation, 64, m_iBurnOut, False)
            ElseIf g_sProtocol = "ASCII" And flgRTDs = True And g_strErrMessage = "OK" Then
                sDO1 = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut, False)
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Unlike the inputs, an empty reply gets no zero default here.
        If m_iBurnOut <= 8 Then
            If g_strErrMessage = "OK" Then
                txtBurnOut.Text = "0x" & sDO1
            Else
                txtBurnOut.Text = ""
            End If
            sDO1 = HexToBin(sDO1)
            sDO1 = Reverse(sDO1)
        Else
            sDO1Binary = Mid$(sDO1, 1, 2)   'Low byte
            sDO2Binary = Mid$(sDO1, 3, 2)   'High byte
            sDO1Binary = HexToBin(sDO1Binary)
            sDO1Binary = Reverse(sDO1Binary)
            sDO2Binary = HexToBin(sDO2Binary)
            ' Only the first 4 bits of the reversed high byte are kept, so the string holds at
            ' most 12 positions for wider modules.
            sDO2Binary = Strings.Left(Reverse(sDO2Binary), 4)
            sDO1 = sDO1Binary & sDO2Binary
        End If

        For i = 0 To m_iBurnOut - 1

            asDo(i) = Mid$(sDO1, i + 1, 1)

            If asDo(i) = "0" Then
                picBurnOut(i).Image = ImageBulb.Images(1)
                picBurnOut(i).Tag = "0"
            ElseIf asDo(i) = "1" Then
                picBurnOut(i).Image = ImageBulb.Images(0)
                picBurnOut(i).Tag = "1"
            End If
        Next i

        ' CJC is read first, then a 10 ms pause comes before the next request. After that, only
        ' the grid on the visible tab (index 0-2) is refreshed.
        ReadCJC()
        Thread.Sleep(10)

        If m_iSelectedTabIndex = 0 Then
            ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            ReadGridAI3()
        End If

        ' If any input-code combo is still blank after a good reply, the input types are read
        ' once, and the loop stops after the first blank one.
        For j = LBound(cboInputCode) To UBound(cboInputCode)
            If cboInputCode(j).Text = "" And g_strErrMessage = "OK" Then
                ReadAIType(False)
                Exit For
            End If
        Next j
    End Sub
End Class
