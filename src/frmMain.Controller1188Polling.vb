' Polls a Modbus controller over a serial port or an Ethernet client on a timer, and shows its
' per-port communication settings and its real-time clock on the form. TimerSearch1188_Tick stops
' the other search timers and calls DisplayController when m_flgQueryDIDO is set. It then sets
' Status4 from g_strErrMessage and resizes its own interval to fit how long the poll took.
' DisplayController checks the module type, reads an 11-register block for each port, and then
' calls ReadRTC1188 for the clock and calibration registers. Every failure path ends in
' Clear1188ForTimeout, and g_strErrMessage is checked after each Modbus read.
Option Strict Off
Option Explicit On

Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variable declaration"
#End Region

#Region "COM1188 query functions"

    Private Sub DisplayController()
        ' When g_iCOMPort is 99, nothing is queried.
        If g_iCOMPort = 99 Then
            Exit Sub
        End If

        Dim j As Integer
        Dim flgOK As Boolean
        Dim iRet As Integer
        Dim i As Integer
        Dim iCol As Integer
        Dim iNum As Integer
        Dim sTemp As String = ""
        ' Runtime errors don't abort the poll. The serial branch reads them through Err.Number
        ' after discarding the buffers.
        On Error Resume Next
        If g_isEthernetConnected Then
            If g_strClientType = "TCP_RTU" Then
                ' A non-OK status left by the previous poll makes the TCP client close and
                ' reconnect before this poll's reads. A failed reconnect adds to
                ' m_iDisconnectedCount, and a successful one resets it.
                If g_strErrMessage <> "OK" Then
                    g_TcpClient.Close()

                    g_TcpClient = Nothing
                    sTemp = ConnectTcpClient(m_SelectedNode.Parent.Text, m_sServerIP, False)
                    If sTemp <> "OK" Then
                        m_iDisconnectedCount = m_iDisconnectedCount + 1
                        ' Once the counter reaches 1000 it drops back to m_iDisconnectedLimit, so
                        ' it stops growing but still fails the limit check in Clear1188ForTimeout.
                        If m_iDisconnectedCount = 1000 Then m_iDisconnectedCount = m_iDisconnectedLimit
                    Else
                        m_iDisconnectedCount = 0
                    End If
                End If

            ElseIf g_strClientType = "UDP_RTU" Then
                ' UDP has no connection to rebuild, so only the failure count is kept.
                If g_strErrMessage <> "OK" Then
                    m_iDisconnectedCount = m_iDisconnectedCount + 1
                    If m_iDisconnectedCount = 1000 Then m_iDisconnectedCount = m_iDisconnectedLimit
                Else
                    m_iDisconnectedCount = 0
                End If
            End If

        Else
            If Not g_isEthernetConnected Then
                ' Stale bytes are dropped before a new exchange. An error here means the port is
                ' gone, so the poll reports a disconnect and ends.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                If Err.Number > 0 Then
                    g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                    Call ComIsDisconnected()
                    Exit Sub
                End If
            End If
        End If
        flgOK = True
        Dim sRxMessage As String = ""
        ' Indexes 1 to 11 hold the 11 fields of one port's register block; index 0 is not used.
        Dim iDI0DO(11) As Integer
        Dim sDI0DO(11) As String
        iNum = 11
        j = 0
        Thread.Sleep(Delay(m_iBaudRate))

        If m_sProtocol = "RTU" Then
            ' Reads 2 registers at 210; the reply must pass IsModuleMatched before any port is
            ' read.
            m_sModule = Modbus03H_RTU(m_iStation, 210, 2, False) 'Read module type
        Else
            m_sModule = Modbus03H_ASCII(m_iStation, 210, 2, False) 'Read module type
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If
        If IsModuleMatched(m_sModule) = False Then 'Verify the module type
            ' A mismatch skips the port reads. Because the status is no longer "OK", the check at
            ' the end calls Clear1188ForTimeout.
            g_strErrMessage = "Disconnected"
        Else

            If g_isEthernetConnected Then Thread.Sleep(20)

            g_iSignalFrom = 1

            m_iDisconnectedCount = 0

            ' Picks how many ports to read: 3 or 2 by model. Any other module type leaves iRet at
            ' 0, so the grid is emptied and no port is read.
            Select Case m_sModuleType
                Case "1188", "1189", "5188", "5189", "5190", "5191", "5288", "5289", "5290", "5388", "5389", "5390", "6188", "6189"
                    iRet = 3
                Case "2188", "2189"
                    iRet = 2
            End Select

            GridControllerCOM.RowCount = iRet
            ' Each port owns 11 consecutive registers starting at j, so ports 0, 1 and 2 start at
            ' 0, 11 and 22.
            For i = 0 To iRet - 1

                GridControllerCOM.Rows(i).Cells(0).Value = "COM" & i
                Thread.Sleep(Delay(m_iBaudRate))

                If m_sProtocol = "RTU" Then
                    sRxMessage = Modbus03H_RTU(m_iStation, j, 11, False)

                ElseIf m_sProtocol = "ASCII" Then
                    sRxMessage = Modbus03H_ASCII(m_iStation, j, 11, False)

                End If

                If g_isEthernetConnected Then Thread.Sleep(20)
                With GridControllerCOM
                    ' The reply is hex text with 4 characters per register, so field n starts at
                    ' character 4(n-1)+1; for example, the baud-rate field 4 starts at 13.
                    If sRxMessage <> "" AndAlso g_strErrMessage = "OK" Then

                        iDI0DO(1) = Mid(sRxMessage, 1, 4) 'Master or Slave
                        ' Any nonzero value shows as Master.
                        .Rows(i).Cells(1).Value = IIf(iDI0DO(1) = 0, "Slave", "Master")
                        iDI0DO(2) = Mid(sRxMessage, 5, 4) 'Communication Protocol
                        .Rows(i).Cells(2).Value = IIf(iDI0DO(2) = 0, "RTU", "ASCII")
                        sDI0DO(3) = Mid(sRxMessage, 9, 4) 'Station Address
                        ' Parses the field as hex, so "000A" gives 10.
                        .Rows(i).Cells(3).Value = Val("&H" & sDI0DO(3))
                        iDI0DO(4) = CInt(Val("&H" & Mid(sRxMessage, 13, 4))) 'Baud Rate
                        ' Maps a code from 0 to 12 to a baud rate; for example, "0003" gives 3,
                        ' shown as 9600.
                        Select Case iDI0DO(4)
                            Case 0
                                sDI0DO(4) = "1200"
                            Case 1
                                sDI0DO(4) = "2400"
                            Case 2
                                sDI0DO(4) = "4800"
                            Case 3
                                sDI0DO(4) = "9600"
                            Case 4
                                sDI0DO(4) = "14400"
                            Case 5
                                sDI0DO(4) = "19200"
                            Case 6
                                sDI0DO(4) = "28800"
                            Case 7
                                sDI0DO(4) = "38400"
                            Case 8
                                sDI0DO(4) = "57600"
                            Case 9
                                sDI0DO(4) = "115200"
                            Case 10
                                sDI0DO(4) = "230400"
                            Case 11
                                sDI0DO(4) = "460800"
                            Case 12
                                sDI0DO(4) = "921600"
                        End Select
                        .Rows(i).Cells(4).Value = sDI0DO(4)
                        iDI0DO(5) = Mid(sRxMessage, 17, 4) 'Parity
                        Select Case iDI0DO(5)
                            Case 0
                                sDI0DO(5) = "None"
                            Case 1
                                sDI0DO(5) = "Odd"
                            Case 2
                                sDI0DO(5) = "Even"
                        End Select
                        .Rows(i).Cells(5).Value = sDI0DO(5)
                        iDI0DO(6) = Mid(sRxMessage, 21, 4) 'Data bits
                        .Rows(i).Cells(6).Value = IIf(iDI0DO(6) = 0, "7", "8")

                        iDI0DO(7) = Mid(sRxMessage, 25, 4) 'Stop bits
                        .Rows(i).Cells(7).Value = IIf(iDI0DO(7) = 0, "1", "2")

                        sDI0DO(8) = Mid(sRxMessage, 29, 4)
                        .Rows(i).Cells(8).Value = Val("&H" & sDI0DO(8))
                        sDI0DO(9) = Mid(sRxMessage, 33, 4)
                        .Rows(i).Cells(9).Value = Val("&H" & sDI0DO(9))
                        sDI0DO(10) = Mid(sRxMessage, 37, 4) 'Byte order
                        ' Compares the raw register text, so a value other than "0000" or "0001"
                        ' is shown unchanged.
                        Select Case sDI0DO(10)
                            Case "0000"
                                sDI0DO(10) = "High Low"
                            Case "0001"
                                sDI0DO(10) = "Low High"
                        End Select
                        .Rows(i).Cells(10).Value = sDI0DO(10)
                        sDI0DO(11) = Mid(sRxMessage, 41, 4)
                        .Rows(i).Cells(11).Value = Val("&H" & sDI0DO(11))
                        ' A station address of 0 marks the row as ATP and blanks every other
                        ' column.
                        If .Rows(i).Cells(3).Value = 0 Then
                            .Rows(i).Cells(1).Value = "ATP"
                            For iCol = 2 To .ColumnCount - 1
                                .Rows(i).Cells(iCol).Value = ""
                            Next iCol

                        End If
                    Else
                        ' A lost port ends the poll at once. Any other failure clears flgOK and
                        ' stops reading the remaining ports.
                        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                            Call ComIsDisconnected()
                            Exit Sub
                        End If
                        flgOK = False
                        Exit For
                    End If

                End With

                j = j + 11

            Next i
        End If

        ' The clock is read only if every port succeeded. It is skipped while
        ' m_flgControllerRTCTextChanged is set, so the RTC fields keep their current text.
        If flgOK AndAlso g_strErrMessage = "OK" Then
            If Not m_flgControllerRTCTextChanged Then
                Call ReadRTC1188(False)
                If g_isEthernetConnected Then Thread.Sleep(20)
            End If
        Else
            Call Clear1188ForTimeout()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the RTC fields and the port grid and shows Disconnected.
    ''' </summary>
    Private Sub Clear1188ForTimeout()
        If g_isEthernetConnected Then
            ' On Ethernet, the display is kept until m_iDisconnectedCount reaches
            ' m_iDisconnectedLimit, so isolated failures don't blank it. A serial failure blanks
            ' it at once.
            If m_iDisconnectedCount < m_iDisconnectedLimit Then Exit Sub
        End If
        txtControllerRTCCalibration.Text = ""
        txtControllerRTCWeekday.Text = ""
        cboControllerRTCYear.Text = ""
        cboControllerRTCMonth.Text = ""
        cboControllerRTCDay.Text = ""
        txtControllerRTCHour.Text = ""
        txtControllerRTCMin.Text = ""
        txtControllerRTCSec.Text = ""
        GridControllerCOM.RowCount = 0
        GridControllerCOM.Refresh()
        Status4.Text = "Disconnected"
        Status4.Image = Image16.Images.Item(3)
    End Sub

    ''' <summary>
    ''' Reads the clock and then the calibration. Returns True when both succeed, or when querying
    ''' is stopped after the clock is shown. On failure it clears the display, and it raises a
    ''' message box only if flgAlarm is set.
    ''' </summary>
    Private Function ReadRTC1188(ByVal flgAlarm As Boolean) As Boolean
        Dim sVal As String

        System.Threading.Thread.Sleep(Delay(m_iBaudRate))
        'Read RTC
        If m_sProtocol = "RTU" Then
            ' Reads 7 clock registers starting at &H12C.
            m_sRet = Modbus03H_RTU(m_iStation, &H12C, 7, False)
        ElseIf m_sProtocol = "ASCII" Then
            m_sRet = Modbus03H_ASCII(m_iStation, &H12C, 7, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Return False
        End If

        ' A stop request at this point returns False before any field is written.
        If g_flgStopQuerying Then Return False
        If g_strErrMessage = "OK" AndAlso m_sRet <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))

            ' The weekday is the low byte of the first register. Codes "00" to "06" map to Sunday
            ' through Saturday; any other code leaves the box unchanged.
            _m_sRtcPart = Mid(m_sRet, 3, 2)
            sVal = _m_sRtcPart
            Select Case sVal
                Case "00"
                    txtControllerRTCWeekday.Text = "Sunday"
                Case "01"
                    txtControllerRTCWeekday.Text = "Monday"
                Case "02"
                    txtControllerRTCWeekday.Text = "Tuesday"
                Case "03"
                    txtControllerRTCWeekday.Text = "Wednesday"
                Case "04"
                    txtControllerRTCWeekday.Text = "Thursday"
                Case "05"
                    txtControllerRTCWeekday.Text = "Friday"
                Case "06"
                    txtControllerRTCWeekday.Text = "Saturday"
            End Select
            ' Year, month and day are whole registers parsed from hex, so "000C" gives 12.
            cboControllerRTCYear.Text = Val("&H" & Mid(m_sRet, 5, 4))
            cboControllerRTCMonth.Text = Val("&H" & Mid(m_sRet, 9, 4))
            cboControllerRTCDay.Text = Val("&H" & Mid(m_sRet, 13, 4))
            ' Hour, minute and second are low bytes, converted from hex to decimal text and
            ' zero-padded. For example, "09" becomes "9" and then "09", and "0A" becomes "10".
            _m_sRtcPart = Mid(m_sRet, 19, 2)
            _m_sRtcPart = Val("&H" & _m_sRtcPart)
            txtControllerRTCHour.Text = IIf(Len(_m_sRtcPart) = 2, _m_sRtcPart, "0" & _m_sRtcPart)
            _m_sRtcPart = Mid(m_sRet, 23, 2)
            _m_sRtcPart = Val("&H" & _m_sRtcPart)
            txtControllerRTCMin.Text = IIf(Len(_m_sRtcPart) = 2, _m_sRtcPart, "0" & _m_sRtcPart)
            _m_sRtcPart = Mid(m_sRet, 27, 2)
            _m_sRtcPart = Val("&H" & _m_sRtcPart)
            txtControllerRTCSec.Text = IIf(Len(_m_sRtcPart) = 2, _m_sRtcPart, "0" & _m_sRtcPart)

            ' Focus codes 4 to 6 reselect two characters in the hour, minute or second box after
            ' its text is rewritten. Codes 1 to 3 do nothing.
            If m_i1188FocusOnWho = 1 Then

            ElseIf m_i1188FocusOnWho = 2 Then

            ElseIf m_i1188FocusOnWho = 3 Then

            ElseIf m_i1188FocusOnWho = 4 Then
                txtControllerRTCHour.SelectionLength = 2
            ElseIf m_i1188FocusOnWho = 5 Then
                txtControllerRTCMin.SelectionLength = 2
            ElseIf m_i1188FocusOnWho = 6 Then
                txtControllerRTCSec.SelectionLength = 2

            End If


            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            'Read Calibration
            If m_sProtocol = "RTU" Then
                ' Reads 2 calibration registers at &H106: a sign register, then the magnitude.
                m_sRet = Modbus03H_RTU(m_iStation, &H106, 2, False)
            ElseIf m_sProtocol = "ASCII" Then
                m_sRet = Modbus03H_ASCII(m_iStation, &H106, 2, False)
            End If
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Return False
            End If

            ' Returns True here because the clock has already been shown.
            If g_flgStopQuerying Then Return True
            If g_strErrMessage = "OK" AndAlso m_sRet <> "" Then
                _m_sRtcPart = Mid(m_sRet, 1, 4)
                ' "0000" means plus and any other value means minus. For example, a sign of "0001"
                ' with a magnitude of "0014" shows "- 20".
                If _m_sRtcPart = "0000" Then
                    m_sCaliSign = "+"
                Else
                    m_sCaliSign = "-"
                End If
                _m_sRtcPart = Mid(m_sRet, 5, 4)
                txtControllerRTCCalibration.Text = m_sCaliSign & " " & Val("&H" & _m_sRtcPart)

            Else
                ' Jumps into the Else branch so a failed calibration read takes the same
                ' clear-and-alarm path as a failed clock read.
                GoTo JumpHere
            End If

            Return True
        Else
JumpHere:
            Call Clear1188ForTimeout()
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If
    End Function

    Private Sub TimerSearch1188_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch1188.Tick
        If g_iCOMPort = 99 Then
            Exit Sub
        End If

        ' Disables the other search timers so that only this poll runs.
        TimerSearch.Enabled = False
        TimerSearchAudio.Enabled = False
        TimerSearchWTimer.Enabled = False

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch1188.Enabled = False
            Call ComIsDisconnected()
            Exit Sub
        End If

        ' Ticks are 100 ns each, so dividing by 10000 gives a timestamp in milliseconds.
        Dim lDateTime As Long = CLng(Now.Ticks / 10000)
        Dim lDateTimeEnd As Long
        Dim iSpan As Long

        If m_flgQueryDIDO Then
            DisplayController()
        End If

        ' Stops here if the timer was disabled while DisplayController ran.
        If Not TimerSearch1188.Enabled Then Exit Sub

        ' A status equal to g_str0921 is reset to "OK", and this tick's status update is skipped.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        Else
            If g_strErrMessage = "OK" Then
                ' Runs only when the status first changes to Polling: it sets the buttons, clears
                ' the RTC edit flag and reads the version once.
                If Status4.Text <> "Polling" Then

                    cmdControllerRestoreRTC.Enabled = False
                    cmdControllerUpdateRTC.Enabled = False

                    cmdDBController.Enabled = True

                    m_flgControllerRTCTextChanged = False
                    Thread.Sleep(Delay(m_iBaudRate))

                    Call ReadVersion(Me.txtVer1188)
                End If
                Status4.Text = "Polling"


                ' A successful Ethernet poll resets the failure count.
                If g_isEthernetConnected Then m_iDisconnectedCount = 0
            Else
                If g_strErrMessage = "Mismatched module" Then
                    Status4.Text = g_strErrMessage
                Else

                    If g_isEthernetConnected Then
                        ' On Ethernet, Disconnected is shown only after the failure count reaches
                        ' the limit.
                        If m_iDisconnectedCount >= m_iDisconnectedLimit Then
                            Status4.Text = "Disconnected"
                        End If

                        If m_iDisconnectedCount = 1000 Then m_iDisconnectedCount = m_iDisconnectedLimit
                    Else
                        Status4.Text = "Disconnected"
                    End If
                End If

            End If
        End If

        On Error Resume Next
        lDateTimeEnd = CLng(Now.Ticks / 10000)
        ' The next interval is the measured poll time plus 150 ms. It is applied only when it
        ' differs from the current interval by more than 50 ms. For example, a poll of 400 ms
        ' gives 550; with an interval of 1000, the difference of 450 sets the interval to 600.
        iSpan = lDateTimeEnd - lDateTime + 150

        If Math.Abs(TimerSearch1188.Interval - iSpan) > 50 Then TimerSearch1188.Interval = CInt(iSpan + 50)

        ' A disconnected TCP client is retried every 2000 ms instead of at the measured rate.
        If g_isEthernetConnected AndAlso g_strClientType = "TCP_RTU" AndAlso Status4.Text = "Disconnected" Then TimerSearch1188.Interval = 2000
    End Sub
#End Region

End Class
