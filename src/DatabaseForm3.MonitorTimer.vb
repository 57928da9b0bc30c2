' On each timer tick the form checks the network link, reads six registers from address 214 of the
' station and compares them with a stored string, then polls and redraws the digital,
' shift-register, analog, trend and function-block views. Every view gets the same date and time
' strings, taken once per tick. After each step it checks whether the global error message reports
' the COM port as disconnected and, if so, ends the tick there. When the whole tick finishes with
' "OK", it measures the time taken and adjusts the timer interval to match.
Imports AxOWC11
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Management

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


    Private Sub TimerMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitor.Tick

        Dim lCycleInt, lStartTicks, lEndTicks As Long
        Dim sSlaveHR, sSlaveMIN, sSlaveSEC, sSlaveMONTH, sSlaveDAY, sSlaveYEAR As String
        Dim sSNumber As String
        Dim sHR, sMIN, sSEC, sMONTH, sDAY As String
        Dim sYYYYMMDD, sHHMMSS As String
        Dim sReceive As String
        Dim dtNow As Date

        sReceive = ""
        sSNumber = ""

        ' Errors in any later call are swallowed and execution moves to the next statement; only
        ' the TCP reconnect block looks at Err.Number.
        On Error Resume Next

        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Then
                ' Cleared here so the check below reflects only the close and reconnect calls.
                Err.Number = 0
                ' A new connection is built when the last error is not "OK" or the socket reports
                ' it is not connected; the old client is closed and released first.
                If g_strErrMessage = "OK" AndAlso g_TcpClient.Connected() = True Then
                Else
                    g_TcpClient.Close()
                    g_TcpClient = Nothing
                    sReceive = ConnectTcpClient()
                End If

                ' If closing or reconnecting raised an error, the rest of this tick is skipped;
                ' the next tick tries again.
                If Err.Number > 0 Then
                    Exit Sub
                End If

            ElseIf g_strClientType = "UDP_RTU" Then

            End If
            ' Counts consecutive ticks with a non-OK error while on Ethernet; any OK tick resets
            ' it to zero, and on reaching 1000 it is set to m_iDisconnectedLimit.
            If Not (g_strErrMessage = "OK") Then
                m_iDisconnectedCount = m_iDisconnectedCount + 1
                If m_iDisconnectedCount = 1000 Then
                    m_iDisconnectedCount = m_iDisconnectedLimit
                End If
            Else
                m_iDisconnectedCount = 0
            End If
        End If

        Threading.Thread.Sleep(1)

        'Get Slave Number
        If UseTcp Then
            ' Reads six registers starting at 214 over whichever transport is configured.
            sReceive = Modbus03H_TCP(f_iStation, 214, 6, False)
        Else
            If f_sProtocol = "RTU" Then
                sReceive = Modbus03H_RTU(f_iStation, 214, 6, False)
            ElseIf f_sProtocol = "ASCII" Then
                sReceive = Modbus03H_ASCII(f_iStation, 214, 6, False)
            End If
        End If


        ' The reply is cut into six 4-character fields, one per register, and joined again in the
        ' same order, so sSNumber is the first 24 characters of the reply.
        If Len(sReceive) > 0 Then
            sSlaveHR = Mid(sReceive, 1, 4)
            sSlaveMIN = Mid(sReceive, 5, 4)
            sSlaveSEC = Mid(sReceive, 9, 4)
            sSlaveMONTH = Mid(sReceive, 13, 4)
            sSlaveDAY = Mid(sReceive, 17, 4)
            sSlaveYEAR = Mid(sReceive, 21, 4)

            sSNumber = sSlaveHR & sSlaveMIN & sSlaveSEC & sSlaveMONTH & sSlaveDAY & sSlaveYEAR

            ' A mismatch counts only when the lengths are equal, so a short or partial reply does
            ' not trigger it. The timer is stopped before the modal message box so no further
            ' ticks run while it is shown, then the form is forced to leave.
            If Len(sSNumber) = Len(m_sSNum) And sSNumber <> m_sSNum Then
                TimerMonitor.Enabled = False
                MsgBox(LoadLangString("9043") & Space(6) & ControlChars.NewLine & _
                       LoadLangString("9045"), vbExclamation, "ATC")
                Call ForceToLeave()
                Exit Sub
            End If
        End If

        ' Sets the status text and flag from the error left by the register read.
        If Not (g_strErrMessage = "OK") Then
            m_flgPollingErr = True
            m_sConnect = "Disconnected"
        Else
            m_flgPollingErr = False
            m_sConnect = "Polling"
        End If

        ' The message compared is "COM", the port number, a space, then g_strIsDisconnected; port
        ' 3 gives "COM3 " followed by that text.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Me.Cursor = System.Windows.Forms.Cursors.Default   ' Restore Cursor.
            Exit Sub
        End If

        With Now
            ' DateTime ticks are 100 ns units, so dividing by 10000 gives milliseconds.
            lStartTicks = .Ticks / 10000
        End With

        dtNow = Now
        sMONTH = dtNow.Month
        ' Pads single-digit values to two characters; month 7 becomes "07".
        sMONTH = IIf(Len(sMONTH) = 2, sMONTH, "0" & sMONTH)

        sDAY = dtNow.Day
        sDAY = IIf(Len(sDAY) = 2, sDAY, "0" & sDAY)
        sYYYYMMDD = dtNow.Year & "-" & sMONTH & "-" & sDAY

        ' Hour, minute and second come from the same snapshot as the date.
        sHR = Hour(dtNow)
        sHR = IIf(Len(sHR) = 2, sHR, "0" & sHR)

        sMIN = Minute(dtNow)
        sMIN = IIf(Len(sMIN) = 2, sMIN, "0" & sMIN)
        sSEC = Second(dtNow)
        sSEC = IIf(Len(sSEC) = 2, sSEC, "0" & sSEC)
        sHHMMSS = sHR & ":" & sMIN & ":" & sSEC

        'Generec Code for Polling data
        m_flgWriting = False
        ' m_flgWriting is cleared before polling runs, and the date and time strings stamp the
        ' polled data.
        Call PollingController(sYYYYMMDD, sHHMMSS)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If


        'Digital: Input 
        DisplayDigitalGrid(sYYYYMMDD, sHHMMSS, 0, 256, "DigitalInput_", 4, 1, "I")
        ' This same check follows every refresh step so that a lost port ends the tick before the
        ' next read is attempted.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Digital: Output 
        DisplayDigitalGrid(sYYYYMMDD, sHHMMSS, 256, 128, "DigitalOutput_", 2, 2, "Q")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Digital: Flag_Power
        DisplayDigitalGrid(sYYYYMMDD, sHHMMSS, 384, 256, "DigitalFlag_", 4, 7, "M")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Digital: Flag Programmable
        DisplayDigitalGrid(sYYYYMMDD, sHHMMSS, 640, 256, "DigitalFlag_", 4, 8, "M")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Digital: Remote DigitalFlag_
        DisplayDigitalGrid(sYYYYMMDD, sHHMMSS, 7000, 256, "DigitalFlag_", 4, 9, "RM")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Digital: ShiftRegister
        DisplayMisc(sYYYYMMDD, sHHMMSS, 896, 16, "ShiftRegister", 1)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Analog: Input
        DisplayAnalogGrid(sYYYYMMDD, sHHMMSS, 500, 16, "AnalogInput", 1, 1, "AI")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Analog: Output
        DisplayAnalogGrid(sYYYYMMDD, sHHMMSS, 564, 8, "AnalogOutput", 1, 2, "AQ")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Analog: Flag Power
        DisplayAnalogGrid(sYYYYMMDD, sHHMMSS, 596, 64, "AnalogFlag_", 4, 3, "AM")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Analog: Flag Programmable
        DisplayAnalogGrid(sYYYYMMDD, sHHMMSS, 852, 64, "AnalogFlag_", 4, 4, "AM")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        'Analog: Remote Flag
        DisplayAnalogGrid(sYYYYMMDD, sHHMMSS, 7000, 64, "AnalogFlag_", 4, 5, "RAM")
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        Call GetRealTrendValue()
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        Call DisplayFunBlockGrid()
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call USBIsDisconnected()
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Me.Dispose()
            Exit Sub
        End If

        ' Any other non-OK error also ends the tick before retiming, so the interval from the last
        ' successful tick stays in effect.
        If g_strErrMessage <> "OK" Then
            Me.Cursor = System.Windows.Forms.Cursors.Default   ' Restore Cursor.
            Exit Sub
        End If

        On Error Resume Next

        With Now
            lEndTicks = .Ticks / 10000
        End With

        ' Cycle time is elapsed time plus 50 ms, capped at 5000 ms. Example: 300 ms elapsed gives
        ' 350; with a 1000 ms interval the gap of 550 to 450 exceeds 50, so the interval becomes 450.
        lCycleInt = lEndTicks - lStartTicks + 50
        ' With this cap, the interval the code sets can never exceed 5100 ms.
        If lCycleInt > 5000 Then
            lCycleInt = 5000
        End If
        If Abs(TimerMonitor.Interval - (lCycleInt + 100)) > 50 Then
            TimerMonitor.Interval = lCycleInt + 100
        End If

        ' Shows the interval actually in use, which can differ from the measured cycle by up to
        ' the 50 ms dead band.
        m_sStatsMsg = TimerMonitor.Interval & " ms/cycle"


        ' Restored only on a tick that finishes normally; the earlier exits after the polling
        ' steps leave the cursor as it is.
        Me.Cursor = System.Windows.Forms.Cursors.Default   ' Restore Cursor.

    End Sub


End Class
