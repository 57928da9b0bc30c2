' Each tick of TimerMonitor runs one monitoring cycle. If Ethernet is active it may rebuild the
' TCP client, then reads six registers and compares the device serial with m_sSNum, closing the
' form on a mismatch. It then polls the controller and refreshes the digital, shift-register,
' analog, trend and function-block displays in a fixed order, stamping all of them with one date
' and time. After each step it reads the shared g_strErrMessage and stops the cycle on a COM
' disconnect. A successful cycle retunes the timer interval to the measured cycle time.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class DatabaseForm2
	Inherits System.Windows.Forms.Form
	'Store the active protocol type that connects with PLC
	Public f_sProtocol As String
	'Store the active station id
	Public f_iStation As Integer
	
	Private m_flgPollingErr As Boolean
	''' <summary>
	''' Counts consecutive Ethernet ticks whose g_strErrMessage was not "OK"; one good tick resets
	''' it to zero.
	''' </summary>
	Private m_iDisconnectedCount As Integer
	Private m_iDisconnectedLimit As Integer
	
	''' <summary>
	''' Serial compared on every tick; while it is empty or differs in length from what is read, the
	''' check never fires.
	''' </summary>
	Private m_sSNum As String
	Private m_sConnect As String
	Private m_sStatsMsg As String
	
	Private Sub TimerMonitor_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerMonitor.Tick
		Dim lStart As Long
		Dim lEnd As Long
		Dim lInterval As Long
		Dim strSysDate As String
		Dim strSysTime As String
		Dim strTemp As String
        Dim strDay As String
        Dim strMonth As String
        Dim strHour As String
        Dim strMinute As String
        Dim dtNow As Date

        Dim l_strGetSN As String
        Dim strSer1 As String
        Dim strSer2 As String
        Dim strSer3 As String
        Dim strSer4 As String
        Dim strSer5 As String
        Dim strSer6 As String

        strTemp = ""
        l_strGetSN = ""

		' Errors in any later call do not raise; execution continues on the next line, so the
		' cycle's flow depends on g_strErrMessage and Err.Number.
		On Error Resume Next

		If g_isEthernetConnected Then
            If g_strClientType = "TCP_RTU" Then
                ' Cleared so the check below sees only errors from the reconnect.
                Err.Number = 0
                If g_strErrMessage <> "OK" OrElse g_TcpClient.Connected = False Then
                    ' The old client is closed and released before ConnectTcpClient builds a new
                    ' one.
                    g_TcpClient.Close()
                    g_TcpClient = Nothing
                    strTemp = ConnectTcpClient()
                End If
                ' A failed reconnect ends this tick before any polling; the timer's state is not
                ' changed here.
                If Err.Number > 0 Then
                    Exit Sub
                End If
            ElseIf g_strClientType = "UDP_RTU" Then
            End If

            If g_strErrMessage <> "OK" Then
                m_iDisconnectedCount += 1
                ' At 1000 the count is replaced by m_iDisconnectedLimit instead of growing
                ' further.
                If m_iDisconnectedCount = 1000 Then
                    m_iDisconnectedCount = m_iDisconnectedLimit
                End If
            Else
                m_iDisconnectedCount = 0
            End If

        End If

        System.Threading.Thread.Sleep(1)

		' Reads six registers from address &HD6 with function 03H, framed as RTU or ASCII; any
		' other protocol value leaves strTemp as it was.
		If f_sProtocol = "RTU" Then strTemp = Modbus03H_RTU(f_iStation, &HD6S, 6, False) Else If f_sProtocol = "ASCII" Then strTemp = Modbus03H_ASCII(f_iStation, &HD6S, 6, False)

        If Len(strTemp) > 0 Then
            ' Mid is 1-based, so the groups take characters 1-4, 5-8 and so on up to 21-24; a
            ' longer reply loses everything past character 24.
            strSer1 = Mid(strTemp, 1, 4)
            strSer2 = Mid(strTemp, 5, 4)
            strSer3 = Mid(strTemp, 9, 4)
            strSer4 = Mid(strTemp, 13, 4)
            strSer5 = Mid(strTemp, 17, 4)
            strSer6 = Mid(strTemp, 21, 4)
            l_strGetSN = strSer1 & strSer2 & strSer3 & strSer4 & strSer5 & strSer6

            ' The serial number is compared only when both strings have the same length, so an
            ' empty stored serial never closes the form. Six registers give six 4-character groups,
            ' 24 characters, joined as Load joins m_sSNum.
            If Len(l_strGetSN) <> Len(m_sSNum) OrElse l_strGetSN = m_sSNum Then
            Else
                ' The timer is stopped before the modal message box, which keeps further ticks
                ' from running while the form is being closed.
                TimerMonitor.Enabled = False
                MsgBox(LoadLangString("9043") & Space(6) & vbNewLine & LoadLangString("9045"), MsgBoxStyle.Exclamation, "ATC")
                ForceToLeave()
                Exit Sub
            End If
        End If

        'check com status
        If g_strErrMessage <> "OK" Then
            ' These values record the link state from before this cycle's polling.
            m_flgPollingErr = True
            m_sConnect = "Disconnected"
        Else
            m_flgPollingErr = False
            m_sConnect = "Polling"
        End If

        ' The disconnect text is "COM", the port number, a space, then g_strIsDisconnected; port 3
        ' gives "COM3 " followed by that text.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If


        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        lStart = Now.Ticks / 10000

        ' Now is read once so that every date and time field comes from the same instant.
        dtNow = Now
		strMonth = CStr(dtNow.Month)
        ' Pads to two digits, so month 7 becomes "07" and the date reads yyyy-MM-dd.
        strMonth = IIf(Len(strMonth) = 2, strMonth, "0" & strMonth)
        strDay = CStr(dtNow.Day)
        strDay = IIf(Len(strDay) = 2, strDay, "0" & strDay)
        strSysDate = CStr(dtNow.Year) & "-" & strMonth & "-" & strDay
        strHour = CStr(Hour(dtNow))
		strHour = IIf(Len(strHour) = 2, strHour, "0" & strHour)
		strMinute = CStr(Minute(dtNow))
        strMinute = IIf(Len(strMinute) = 2, strMinute, "0" & strMinute)
		strSysTime = CStr(Second(dtNow))
		strSysTime = IIf(Len(strSysTime) = 2, strSysTime, "0" & strSysTime)
        ' Gives a 24-hour HH:mm:ss time, because Hour returns 0 to 23.
        strSysTime = strHour & ":" & strMinute & ":" & strSysTime
        m_flgWriting = False

        PollingController(strSysDate, strSysTime)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If


        'Show the digital input
        DisplayDigitalGrid(strSysDate, strSysTime, 0, 256, "DigitalInput_", 4, 1, "I")

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        ' Digital blocks start where the previous one ends: 0+256=256, 256+128=384, 384+256=640,
        ' 640+256=896, which is where the shift registers start.
        DisplayDigitalGrid(strSysDate, strSysTime, 256, 128, "DigitalOutput_", 2, 2, "Q")

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayDigitalGrid(strSysDate, strSysTime, 384, 256, "DigitalFlag_", 4, 7, "M")

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayDigitalGrid(strSysDate, strSysTime, 640, 256, "DigitalFlag_", 4, 8, "M")

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If


        DisplayMisc(strSysDate, strSysTime, 896, 16, "ShiftRegister", 1)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        ' Each analog block starts at the previous start plus four times its count: 500+16×4=564,
        ' 564+8×4=596, 596+64×4=852.
        DisplayAnalogGrid(strSysDate, strSysTime, 500, 16, "AnalogInput", 1, 1, "AI")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayAnalogGrid(strSysDate, strSysTime, 564, 8, "AnalogOutput", 1, 2, "AQ")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayAnalogGrid(strSysDate, strSysTime, 596, 64, "AnalogFlag_", 4, 3, "AM")

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayAnalogGrid(strSysDate, strSysTime, 852, 64, "AnalogFlag_", 4, 4, "AM")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        ' The trend and function-block refreshes run last and use the same disconnect check.
        GetRealTrendValue()
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        DisplayFunBlockGrid()
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.Dispose()
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            On Error Resume Next
            ' Elapsed time plus a 50 ms margin, capped at 5000, so the timer interval never goes
            ' above 5100 ms.
            lEnd = Now.Ticks / 10000
            ' get time interval
            lInterval = lEnd - lStart + 50
            If lInterval > 5000 Then
                lInterval = 5000
            End If
            '
            If System.Math.Abs(TimerMonitor.Interval - (lInterval + 100)) > 50 Then
                TimerMonitor.Interval = CInt(lInterval + 100)
            End If

            ' The cycle-rate text is updated only after a successful cycle.
            m_sStatsMsg = TimerMonitor.Interval & " ms/cycle"
        End If

        ' Restores the cursor on the normal path; of the early exits, only the disconnect check
        ' before polling also restores it.
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

End Class
