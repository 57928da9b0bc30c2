' Polls a controller on a timer and keeps this form's window from minimizing. Each tick reads data
' through Modbus03H_RTU or Modbus03H_ASCII, depending on f_sProtocol, and builds a serial number
' from the reply. If that serial number differs from m_sSNum, the tick stops the timers and
' ForceToLeave closes the form. Otherwise the tick sets the connection status and timestamps the
' cycle. It then runs a fixed sequence of polling, display, trend and database steps, aborting on
' a COM-port disconnect, and finally retunes the timer interval to the measured cycle time.
#Region "Imports"
Imports System.Data.OleDb
Imports System.Math
#End Region

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

#Region "Disable Minimize and Resize"
    ''' <summary>
    ''' When minimized, a position-changing message with zero wParam restores the form to Normal. A
    ''' minimize command minimizes frmMainMDI instead. MyBase.WndProc still receives every message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_WINDOWPOSCHANGING AndAlso m.WParam = IntPtr.Zero Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        ElseIf m.Msg = WM_SYSCOMMAND AndAlso m.WParam = SC_MINIMIZE Then
            frmMainMDI.WindowState = FormWindowState.Minimized
        End If
        MyBase.WndProc(m)
    End Sub
#End Region

    ''' <summary>
    ''' Both timers are stopped first so no tick runs during cleanup. SerialNumber and Firmware rows
    ''' that no Main row references are deleted, and the form is then exited and disposed, so
    ''' callers must not touch it afterwards.
    ''' </summary>
    Private Sub ForceToLeave()

        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False

        g_flgSignalFromController = False

        Dim sSql As String
        Dim mySNum(0) As String
        Dim myVersion(0) As String
        Dim i As Integer
        Dim mrc As OleDbDataReader
        Dim mrcselect As OleDbDataReader
        Dim mrcdelete As OleDbDataReader
        Dim strSql As String

        ' i starts at -1 so that after the loop it holds the last row's index; -1 means the table
        ' was empty. The first row reuses slot 0, so three rows give indices 0 to 2 and i = 2.
        i = -1
        sSql = "Select * From SerialNumber"
        Dim cmd5 As OleDbCommand
        cmd5 = New OleDbCommand(sSql, g_cnAnalog)
        mrc = cmd5.ExecuteReader
        Do While mrc.Read

            i = i + 1
            ReDim Preserve mySNum(i)
            mySNum(i) = mrc("SNum").ToString

        Loop
        mrc.Close()

        If i > -1 Then
            ' i is reused as the loop index here.
            For i = 0 To UBound(mySNum)
                strSql = "Select SNum From Main Where SNum=?"
                Dim cmd6 As OleDbCommand
                cmd6 = New OleDbCommand(strSql, g_cnAnalog)
                cmd6.Parameters.AddWithValue("@SNum", mySNum(i))
                mrcselect = cmd6.ExecuteReader
                ' A serial number is deleted only when Main has no row with it. Delete errors are
                ' swallowed, so a failed delete leaves the row and the loop continues.
                If Not mrcselect.HasRows() Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnAnalog)
                    m_Command.Parameters.AddWithValue("@SNum", mySNum(i))
                    Try
                        m_iRet = m_Command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' The reader is closed on every pass, before the next command opens a new one.
                mrcselect.Close()
            Next
        End If

        i = -1
        sSql = "Select * From Firmware"
        cmd5 = New OleDbCommand(sSql, g_cnAnalog)
        mrc = cmd5.ExecuteReader
        Do While mrc.Read

            i = i + 1
            ReDim Preserve myVersion(i)
            myVersion(i) = mrc("Version").ToString

        Loop
        mrc.Close()

        ' Same pruning as above, matching Main.Firmware against Firmware.Version.
        If i > -1 Then
            For i = 0 To UBound(myVersion)
                strSql = "Select Firmware From Main Where Firmware=?"
                Dim cmd7 As OleDbCommand
                cmd7 = New OleDbCommand(strSql, g_cnAnalog)
                cmd7.Parameters.AddWithValue("@Firmware", myVersion(i))
                mrcselect = cmd7.ExecuteReader
                If Not mrcselect.HasRows() Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnAnalog)
                    m_Command.Parameters.AddWithValue("@Version", myVersion(i))
                    Try
                        m_iRet = m_Command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                mrcselect.Close()
            Next
        End If

        ExitForm()
        Me.Dispose()
    End Sub

    Private Sub TimerMonitor_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMonitor.Tick
        ' DateTime ticks are 100 ns, so dividing by 10^4 gives milliseconds.
        Const LNG_FACTOR As Long = 10 ^ 4
        Dim sReceive As String = ""
        Dim sTmp1 As String = ""
        Dim sTmp2 As String = ""
        Dim sTmp3 As String = ""
        Dim sTmp4 As String = ""
        Dim sTmp5 As String = ""
        Dim sTmp6 As String = ""
        Dim sCSNum As String = ""
        Dim sDateSaveToDB As String
        Dim dtNow As Date
        Dim sSecond As String
        Dim sTimeSaveToDB As String
        Dim myMonth As String
        Dim myDay As String
        Dim lStartTime As Long
        Dim lEndTime As Long
        Dim lDiffTime As Long

        System.Threading.Thread.Sleep(1)

        If f_sProtocol = "RTU" Then
            sReceive = modModbusRTU.Modbus03H_RTU(f_iStation, 216, 6, False)
        ElseIf f_sProtocol = "ASCII" Then
            sReceive = Modbus03H_ASCII(f_iStation, 216, 6, False)
        End If

        'CHECK SERIAL NUMBER STARTS
        If Len(sReceive) > 0 Then

            ' Mid is 1-based and cuts the first 24 characters into six 4-character groups joined
            ' by dashes. A short reply yields empty groups but still five dashes.
            sTmp1 = Mid(sReceive, 1, 4)
            sTmp2 = Mid(sReceive, 5, 4)
            sTmp3 = Mid(sReceive, 9, 4)
            sTmp4 = Mid(sReceive, 13, 4)
            sTmp5 = Mid(sReceive, 17, 4)
            sTmp6 = Mid(sReceive, 21, 4)
            sCSNum = sTmp1 & "-" & sTmp2 & "-" & sTmp3 & "-" & sTmp4 & "-" & sTmp5 & "-" & sTmp6

            ' A length mismatch, such as a truncated reply, gives no verdict and polling
            ' continues. Only a same-length, different serial number shuts the form down.
            If Len(sCSNum) <> Len(m_sSNum) Then
            ElseIf sCSNum = m_sSNum Then
            Else

                ' The timer is disabled before the modal box, since the form's timer could
                ' otherwise tick again while the box is shown.
                TimerMonitor.Enabled = False
                MsgBox(LoadLangString("9043") & Space(6) & vbCrLf _
                        & LoadLangString("9045"), MsgBoxStyle.Exclamation, "ATC")


                ' ForceToLeave disposes the form, so the tick must return at once.
                ForceToLeave()
                Exit Sub

            End If

        End If
        'CHECK SERIAL NUMBER ENDS

        If g_strErrMessage <> "OK" Then
            ' Any message other than "OK" marks a polling error.
            m_flgPollingErr = True
            m_sConnect = "Disconnected"
        Else
            m_flgPollingErr = False
            m_sConnect = "Polling"
        End If

        ' A disconnect is recognised only by this exact text, e.g. port 3 gives "COM3 " followed
        ' by g_strIsDisconnected.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        lStartTime = CLng(Now.Ticks / LNG_FACTOR)

        dtNow = Now
        myMonth = dtNow.Month
        ' Zero-padding gives a date of "yyyy-MM-dd" and a 24-hour time of "HH:mm:ss", e.g. month 7
        ' becomes "07".
        myMonth = IIf(Len(myMonth) = 2, myMonth, "0" & myMonth)
        myDay = dtNow.Day
        myDay = IIf(Len(myDay) = 2, myDay, "0" & myDay)
        sDateSaveToDB = CStr(dtNow.Year) & "-" & myMonth & "-" & myDay
        sTmp1 = Hour(dtNow)
        sTmp1 = IIf(Len(sTmp1) = 2, sTmp1, "0" & sTmp1)
        sTmp2 = Minute(dtNow)
        sTmp2 = IIf(Len(sTmp2) = 2, sTmp2, "0" & sTmp2)
        sSecond = Second(dtNow)
        sSecond = IIf(Len(sSecond) = 2, sSecond, "0" & sSecond)
        sTimeSaveToDB = sTmp1 & ":" & sTmp2 & ":" & sSecond

        m_flgWriting = False
        ' The same date and time strings go to PollingController and InsertIntoDB, so one tick is
        ' stored under one timestamp.
        PollingController(sDateSaveToDB, sTimeSaveToDB)

        ' Every step is followed by this check. A disconnect skips the remaining steps, including
        ' InsertIntoDB and the interval adjustment.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        DisplayAuxMem4097()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        DisplayAuxKMem6145()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        DisplayAMData()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        DisplayKAMData()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        DisplayOtherValues()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        GetRealTrendValue()

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If
        InsertIntoDB(sDateSaveToDB, sTimeSaveToDB)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            USBIsDisconnected()
            Exit Sub
        End If

        On Error Resume Next

        lEndTime = CLng(Now.Ticks / LNG_FACTOR)
        ' The new interval is elapsed time plus 50 ms, capped at 5000, and is applied plus 100
        ' when it differs from the current interval by more than 10. For example, an elapsed time
        ' of 300 ms against an interval of 1000 gives 350, so the interval becomes 450. A repeat
        ' cycle of 300 ms compares 350 with 450 and sets 450 again.
        lDiffTime = lEndTime - lStartTime + 50
        If lDiffTime > 5000 Then lDiffTime = 5000
        If Abs(TimerMonitor.Interval - lDiffTime) > 10 Then _
        TimerMonitor.Interval = lDiffTime + 100
        ' The status text shows the resulting interval in ms.
        m_sStatsMsg = CStr(TimerMonitor.Interval) & " ms/cycle"
        Me.Cursor = Cursors.Default

    End Sub

End Class
