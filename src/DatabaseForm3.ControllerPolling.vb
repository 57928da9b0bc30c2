' Polls one Modbus controller, refreshes the form's status, clock and network labels, and, when
' database writing is on, logs rows at a throttled interval. Each read picks TCP, RTU or ASCII
' framing from UseTcp and f_sProtocol. Fields are cut from the returned hex text with Mid at fixed
' 1-based positions and converted with Val("&H" & ...). A failed status read clears the cached
' values, marks the link Disconnected and sets m_flgPollingErr. While that flag stays True, later
' calls skip every read and go straight to the logging step at L1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    Private Sub PollingController(ByVal sDate As String, ByVal sTime As String)
        Dim s6x1 As String
        Dim s5x1 As String
        Dim s4x1 As String
        Dim s2x1 As String
        Dim s1x1 As String
        Dim s8x1 As String

        ' Polling runs when database writing is on or m_iSystemOption is nonzero. With neither
        ' set, the method returns before touching the device.
        If m_flgWriteToDB = True Or m_iSystemOption <> 0 Then
        Else
            Exit Sub
        End If

        Dim strDBValue As String

        Dim lngTime As Long
        Dim ex As Exception

        Dim s1 As String
        Dim s2 As String
        Dim s4 As String
        Dim s5 As String
        Dim s6 As String
        Dim s7 As String
        Dim s8 As String

        strDBValue = ""

        ' Waits twice the baud-rate delay before the first request.
        System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)

        ' After an earlier failure, jumps into the reset block, so no request is sent until
        ' m_flgPollingErr is cleared.
        If m_flgPollingErr = True Then GoTo L0

        '將資料上傳到 DB
        If UseTcp = True Then
            ' The two function-03 replies are concatenated. With 4 hex characters per register,
            ' the 32 registers fill positions 1 to 128, and positions from 129 on come from the
            ' second read.
            Response = Modbus03H_TCP(f_iStation, 220, 32, False)
            Response = Response + Modbus03H_TCP(f_iStation, 252, 10, False)
        Else
            If f_sProtocol = "RTU" Then
                Response = Modbus03H_RTU(f_iStation, 220, 32, False)
                Response = Response + Modbus03H_RTU(f_iStation, 252, 10, False)
            ElseIf f_sProtocol = "ASCII" Then
                Response = Modbus03H_ASCII(f_iStation, 220, 32, False)
                Response = Response + Modbus03H_ASCII(f_iStation, 252, 10, False)
            End If
        End If
        ' A closed COM port leaves without resetting values and without logging, unlike the
        ' general failure below.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If
        ' Any other error or an empty reply zeroes the cached readings. It also requests a fresh
        ' serial-number read for the next good poll, then still goes to L1 so a Disconnected row
        ' can be logged.
        If g_strErrMessage <> "OK" Or Response = "" Then
L0:
            m_flgPollingErr = True
            m_sConnect = "Disconnected"
            m_iInterTemp = 0
            m_iStatus1 = 0
            m_iStatus2 = 0
            m_iHistMinTemp = 0
            m_iHistMaxTemp = 0
            m_iLCMCtrol = 0
            m_iControllerFault = 0
            m_iScanCycleTime = 0
            m_iUScanTime = 0
            m_iPowerOnHour = 0
            m_iPowerOnCount = 0
            m_iDownloadNum = 0
            m_flgReadSerialNum = True
            GoTo L1
        End If

        m_iRow = -1

        ' The serial number is read once per connection and cached in m_sSNum for the inserts at
        ' L1.
        If m_flgReadSerialNum = True Then
            If UseTcp = True Then
                strDBValue = Modbus03H_TCP(f_iStation, 214, 6, False)
            Else
                If f_sProtocol = "RTU" Then
                    strDBValue = Modbus03H_RTU(f_iStation, 214, 6, False)
                ElseIf f_sProtocol = "ASCII" Then
                    strDBValue = Modbus03H_ASCII(f_iStation, 214, 6, False)
                End If
            End If
            s6x1 = Mid(strDBValue, 1, 4)
            s5x1 = Mid(strDBValue, 5, 4)
            s4x1 = Mid(strDBValue, 9, 4)
            s2x1 = Mid(strDBValue, 13, 4)
            s1x1 = Mid(strDBValue, 17, 4)
            s8x1 = Mid(strDBValue, 21, 4)
            ' The six 4-character groups are joined in read order, so m_sSNum is the first 24 hex
            ' characters of the reply.
            m_sSNum = s6x1 & s5x1 & s4x1 & s2x1 & s1x1 & s8x1
            lblSerialNumber.Text = m_sSNum
            m_flgReadSerialNum = False
        End If

        ' Each register is 4 hex characters. For example, "001A" gives Val("&H001A") = 26.
        HighBits = Mid(Response, 13, 4)
        lblLCMCtrol.Text = Val("&H" & HighBits)
        m_iLCMCtrol = Val("&H" & HighBits)

        HighBits = Mid(Response, 21, 4)
        lblControllerFault.Text = Val("&H" & HighBits)
        m_iControllerFault = Val("&H" & HighBits)

        HighBits = Mid(Response, 25, 4)
        lblStatus1.Text = Val("&H" & HighBits)
        m_iStatus1 = Val("&H" & HighBits)

        LowBits = Mid(Response, 29, 4)
        lblStatus2.Text = Val("&H" & LowBits)
        m_iStatus2 = Val("&H" & LowBits)

        HighBits = Mid(Response, 33, 4)
        lblScanCycleTime.Text = Val("&H" & HighBits)
        m_iScanCycleTime = Val("&H" & HighBits)

        HighBits = Mid(Response, 41, 4)
        lblPowerOnHour.Text = Val("&H" & HighBits)
        m_iPowerOnHour = Val("&H" & HighBits)

        HighBits = Mid(Response, 109, 4)
        lblDownloadNum.Text = Val("&H" & HighBits)
        m_iDownloadNum = Val("&H" & HighBits)

        HighBits = Mid(Response, 113, 4)    'high
        HighBits = Mid(Response, 117, 4)  'low

        ' These two words form one 32-bit count. The word at 133 becomes the high half, so "0005"
        ' at 129 and "0001" at 133 give &H00010005 = 65541.
        HighBits = Mid(Response, 129, 4)    'high
        LowBits = Mid(Response, 133, 4)    'low

        m_sRegisterText = LowBits & HighBits
        lblPowerOnCount.Text = Val("&H" & m_sRegisterText)
        m_iPowerOnCount = Val("&H" & m_sRegisterText)

        HighBits = Mid(Response, 141, 4)
        ' Codes 0000 to 0006 map to Sun through Sat. Any other code leaves m_sWeekday at its
        ' previous value.
        Select Case HighBits
            Case "0000"
                m_sWeekday = "Sun"
            Case "0001"
                m_sWeekday = "Mon"
            Case "0002"
                m_sWeekday = "Tue"
            Case "0003"
                m_sWeekday = "Wed"
            Case "0004"
                m_sWeekday = "Thu"
            Case "0005"
                m_sWeekday = "Fri"
            Case "0006"
                m_sWeekday = "Sat"
        End Select
        ' Year, month and day are shown as unpadded decimals.
        m_sYear = Val("&H" & Mid(Response, 145, 4))
        m_sMonth = Val("&H" & Mid(Response, 149, 4))
        m_sDay = Val("&H" & Mid(Response, 153, 4))

        ' Only the last two characters of the register starting at 157 (its low byte) are used. A
        ' value below 10 gets a leading zero, so "09" gives "09" and "17" gives "23".
        HighBits = Mid(Response, 159, 2)
        HighBits = Val("&H" & HighBits)
        m_sHour = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        HighBits = Mid(Response, 163, 2)
        HighBits = Val("&H" & HighBits)
        m_sMin = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        HighBits = Mid(Response, 167, 2)
        HighBits = Val("&H" & HighBits)
        m_sSec = IIf(Len(HighBits) = 2, HighBits, "0" & HighBits)

        lblDate.Text = m_sYear & "/" & m_sMonth & "/" & m_sDay & "  " & m_sWeekday
        lblTime.Text = m_sHour & ":" & m_sMin & ":" & m_sSec

        ' Reads 4 coils (function 01) starting at address 912 for the scan-time flag.
        m_iDigitalAddr = 912
        m_iDigitalCount = 4
        System.Threading.Thread.Sleep(Delay(f_iBaudRate) * 2)
        If UseTcp = True Then
            Response = Modbus01H_TCP(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
        Else
            If f_sProtocol = "RTU" Then
                Response = Modbus01H_RTU(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            ElseIf f_sProtocol = "ASCII" Then
                Response = Modbus01H_ASCII(f_iStation, m_iDigitalAddr, m_iDigitalCount, False)
            End If
        End If

        ' This failure resets the cached values but leaves m_flgPollingErr and m_flgReadSerialNum
        ' unchanged, so the next call polls normally.
        If g_strErrMessage <> "OK" Or Response = "" Then
            m_sConnect = "Disconnected"
            m_iInterTemp = 0
            m_iStatus1 = 0
            m_iStatus2 = 0
            m_iHistMinTemp = 0
            m_iHistMaxTemp = 0
            m_iLCMCtrol = 0
            m_iControllerFault = 0
            m_iScanCycleTime = 0
            m_iUScanTime = 0
            m_iPowerOnHour = 0
            m_iPowerOnCount = 0
            m_iDownloadNum = 0
            GoTo L1
        End If

        ' The hex reply is turned into a bit string and reversed. The first character of the
        ' result is the flag shown below.
        Response = HexToBin(Response)
        Response = Reverse(Response)

        lblScanTimeFlag.Text = Mid(Response, 1, 1)

        ' With Option Strict Off, the one-character string is compared numerically. "0" shows
        ' blue, anything else red.
        If Mid(Response, 1, 1) = 0 Then
            lblScanTimeFlag.ForeColor = Color.Blue
        Else
            lblScanTimeFlag.ForeColor = Color.Red
        End If

        ' Without TCP these reads use ASCII when f_sProtocol is ASCII, otherwise RTU.
        If UseTcp = True Then
            ' Ten registers from 7257 hold the network ID, a protocol word, the local IP, the
            ' subnet mask, the gateway and the local port.
            strDBValue = Modbus03H_TCP(f_iStation, 7257, 10, False)
        ElseIf f_sProtocol = "ASCII" Then
            strDBValue = Modbus03H_ASCII(f_iStation, 7257, 10, False)
        Else
            strDBValue = Modbus03H_RTU(f_iStation, 7257, 10, False)
        End If
        ' Both g_strErrMessage and strDBValue reflect this read.
        If g_strErrMessage <> "OK" Or strDBValue = "" Then
            GoTo L1
        End If
        s6 = Mid(strDBValue, 1, 4)
        lblNetID.Text = Val("&H" & s6)
        s5 = Mid(strDBValue, 5, 4)
        ' Only "0000" changes lblProtocol. Other values leave its text as it was.
        If s5 = "0000" Then 'TCP
            lblProtocol.Text = "Modbus TCP"
        End If
        s4 = Mid(strDBValue, 9, 4)
        s2 = Mid(strDBValue, 13, 8)
        ' Each address spans two registers (8 hex characters), and the bytes within each register
        ' are swapped for display. "A8C00101" splits into A8, C0, 01, 01 and shows as 192.168.1.1.
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblLIPAddress.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 21, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblSubnetMask.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 29, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblGateway.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 37, 4)
        lblLocalPort.Text = Val("&H" & s2)

        If UseTcp = True Then
            ' Twenty-seven registers from 7277 hold seven remote addresses, seven remote ports and
            ' three 32-bit timing values.
            strDBValue = Modbus03H_TCP(f_iStation, 7277, 27, False)
        ElseIf f_sProtocol = "ASCII" Then
            strDBValue = Modbus03H_ASCII(f_iStation, 7277, 27, False)
        Else
            strDBValue = Modbus03H_RTU(f_iStation, 7277, 27, False)
        End If
        If g_strErrMessage <> "OK" Or strDBValue = "" Then
            GoTo L1
        End If

        s2 = Mid(strDBValue, 1, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress1.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 9, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress2.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 17, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress3.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 25, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress4.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 33, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress5.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 41, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress6.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 49, 8)
        s1 = Mid(s2, 1, 2)
        s8 = Mid(s2, 3, 2)
        s7 = Mid(s2, 5, 2)
        s6 = Mid(s2, 7, 2)
        lblRIPAddress7.Text = Val("&H" & s8) & "." & Val("&H" & s1) & "." & Val("&H" & s6) & "." & Val("&H" & s7)

        s2 = Mid(strDBValue, 57, 4)
        lblRemotePort1.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 61, 4)
        lblRemotePort2.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 65, 4)
        lblRemotePort3.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 69, 4)
        lblRemotePort4.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 73, 4)
        lblRemotePort5.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 77, 4)
        lblRemotePort6.Text = Val("&H" & s2)

        s2 = Mid(strDBValue, 81, 4)
        lblRemotePort7.Text = Val("&H" & s2)

        ' These 32-bit values store the low word first, so the halves are swapped before
        ' conversion. "03E80000" becomes &H000003E8 = 1000.
        s2 = Mid(strDBValue, 85, 8)
        s1 = Mid(s2, 1, 4)
        s8 = Mid(s2, 5, 4)
        lblConnectTimeout.Text = Val("&H" & s8 & s1)

        s2 = Mid(strDBValue, 93, 8)
        s1 = Mid(s2, 1, 4)
        s8 = Mid(s2, 5, 4)
        lblResponseTimeout.Text = Val("&H" & s8 & s1)

        s2 = Mid(strDBValue, 101, 8)
        s1 = Mid(s2, 1, 4)
        s8 = Mid(s2, 5, 4)
        lblDelayPolls.Text = Val("&H" & s8 & s1)


L1:
        ' Reached on success and on every failure path. Nothing is logged unless m_flgWriteToDB is
        ' set, so a call enabled only by m_iSystemOption ends here.
        If Not m_flgWriteToDB Then Exit Sub
        If Not m_flgResetWriting Then
            ' Ticks / 10000 gives milliseconds, and dividing by 1000 gives seconds. Both steps
            ' round when stored in the Long.
            lngTime = Now.Ticks / 10000
            lngTime = lngTime / 1000
            ' Writes are throttled to one per m_iIntervalSecond seconds. m_flgResetWriting
            ' bypasses the check once.
            If (lngTime - m_lngLastWrite) < m_iIntervalSecond Then Exit Sub
        End If

        ' OleDb binds "?" placeholders by position, so the parameters below must follow the Main
        ' table's column order. The tenth column is always the literal '2'.
        m_sSql = "Insert Into Main Values (?,?,?,?,?,?,?,?,?,'2')"
        m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
        ' Null strings are stored as empty strings.
        m_Command.Parameters.AddWithValue("?", If(sDate, ""))
        m_Command.Parameters.AddWithValue("?", If(sTime, ""))
        m_Command.Parameters.AddWithValue("?", If(f_sCOMPortWrite, ""))
        m_Command.Parameters.AddWithValue("?", If(m_sFirmware, ""))
        m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
        m_Command.Parameters.AddWithValue("?", CStr(f_iStation))
        m_Command.Parameters.AddWithValue("?", If(m_sConnect, ""))
        m_Command.Parameters.AddWithValue("?", If(f_sSettings, ""))
        m_Command.Parameters.AddWithValue("?", If(f_sProtocolWrite, ""))
        Try
            ' The timestamp is taken before the insert runs, so a failed insert still starts a new
            ' interval.
            m_lngLastWrite = Now.Ticks / 10000
            m_lngLastWrite = m_lngLastWrite / 1000
            m_flgResetWriting = False
            m_flgWriting = True
            RowsAffected = m_Command.ExecuteNonQuery()

            ' Digital_Joint and Analog_Joint each get one row keyed by date, time and serial
            ' number, matching the Main row.
            m_sSql = "Insert Into Digital_Joint Values (?,?,?)"
            m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
            m_Command.Parameters.AddWithValue("?", If(sDate, ""))
            m_Command.Parameters.AddWithValue("?", If(sTime, ""))
            m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
            RowsAffected = m_Command.ExecuteNonQuery()

            m_sSql = "Insert Into Analog_Joint Values (?,?,?)"
            m_Command = New System.Data.OleDb.OleDbCommand(m_sSql, g_cnControl)
            m_Command.Parameters.AddWithValue("?", If(sDate, ""))
            m_Command.Parameters.AddWithValue("?", If(sTime, ""))
            m_Command.Parameters.AddWithValue("?", If(m_sSNum, ""))
            RowsAffected = m_Command.ExecuteNonQuery()

        Catch ex
            ' An exception ends the sequence, so rows already inserted stay while later tables get
            ' none. The only sign of the failure is this status text.
            Status2.Text = "DB - SystemInfo"
        End Try
    End Sub

End Class
