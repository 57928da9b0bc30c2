' Polls a Modbus module on each timer tick and keeps the analog-output form in step with it.
' TimerSearch_Tick reloads the form when g_flgReloadFrom is set and calls DisplayDIDO when
' g_flgQueryDIDO is set. On an OK status, when Status4 does not yet read "Polling", it reads the
' parameter groups, then retunes its own interval from how long the tick took. DisplayDIDO
' confirms the module type and, for a non-zero station, the line settings, then reads the coil
' states and the registers behind the selected tab. Shared globals carry state between the two:
' g_strErrMessage holds connection status, g_flgCmdPressing lets a pending command cut a poll
' short, and m_flgPass with m_iMonitorCount gates the data reads.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form


#Region "Timer"
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick

        ' The begin and end values are milliseconds, so lTime is the tick's own run time plus a 50
        ' ms margin.
        Dim lTestTimeBegin, lTestTimeEnd, lTime As Long
        Dim datNow As Date

        ' While the key holds this literal, the tick does nothing; DisplayDIDO has the same guard.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        ' Reruns the form's load handler. If that leaves g_strErrMessage other than "OK", the form
        ' is cleared and this tick ends before any polling.
        If g_flgReloadFrom = True Then
            AnalogOutputForm_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearFormForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' The message is built the same way as in DisplayDIDO, so both places must keep the same
        ' format. On a match, the timer stops itself and polling ends until something re-enables
        ' it.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        datNow = Now()
        ' DateTime ticks are 100 ns units, so dividing by 10000 gives milliseconds.
        lTestTimeBegin = datNow.Ticks / 10000

        If g_flgQueryDIDO = True Then
            DisplayDIDO()
        End If

        ' Covers the case where the timer was disabled during DisplayDIDO. The tick then ends
        ' before the status text and the interval are touched.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If

        ' This message is consumed once: it is reset to "OK" and the tick ends, so the next tick
        ' polls normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        ' Catches a disconnect raised inside DisplayDIDO. The timer stays enabled here, so the
        ' next tick hits the earlier check and disables it.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The full parameter read runs only while Status4 shows something else. Because
            ' Status4 is then set to "Polling", later ticks skip these reads until other code
            ' changes the text.
            If frmMainMDI.Status4.Text <> "Polling" Then
                ' The pause before each query comes from Delay(g_iBaudRate), which spaces requests
                ' out on the serial line.
                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' The version read is skipped while g_flgUpdate is set.
                If g_flgUpdate Then
                Else
                    System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                    ReadVersion(txtVer)
                End If
                ReadPOAO(False)
                ReadCFS(False)
                ReadEnabled(False)
                ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' "Mismatched module" is shown as is. Any other non-OK message is shown as
            ' "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                ClearFormForTimeout(g_strErrMessage)
            Else
                ClearFormForTimeout("Disconnected")
            End If
        End If

        ' From here on, errors are ignored, so the timing code cannot raise out of the tick.
        On Error Resume Next
        datNow = Now()
        lTestTimeEnd = datNow.Ticks / 10000
        ' For example, 300 ms of work gives lTime 350, so the target interval is 450.
        lTime = lTestTimeEnd - lTestTimeBegin + 50

        ' The interval only moves when it is more than 50 ms off lTime + 100, and then becomes that.
        ' With lTime = 350 and an interval of 200, the new interval is 450; an interval of 420 is
        ' left alone.
        If (Math.Abs(TimerSearch.Interval - (lTime + 100)) > 50) Then
            TimerSearch.Interval = lTime + 100
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds a module name from the reply and compares it exactly with g_sModuleType. The first
    ''' four characters are kept. Characters 5-6 and 7-8 are hex bytes turned into one character
    ''' each, and a zero byte adds nothing. Example: "1234" + "41" + "00" gives "1234A".
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sModule As String
        Dim sBoardNo As String
        Dim sBoardRevision As String
        Dim iBoardNo As Integer
        Dim iBoardRevision As Integer

        sModule = Mid$(sRet, 1, 4)
        sBoardNo = Mid$(sRet, 5, 2)
        sBoardRevision = Mid$(sRet, 7, 2)

        ' The "&H" prefix makes Val parse the two characters as hex.
        iBoardNo = Val("&H" & sBoardNo)
        iBoardRevision = Val("&H" & sBoardRevision)

        If iBoardNo = 0 Then
            sBoardNo = ""
        Else
            sBoardNo = Chr(iBoardNo)
        End If

        If iBoardRevision = 0 Then
            sBoardRevision = ""
        Else
            sBoardRevision = Chr(iBoardRevision)
        End If

        sModule = sModule & sBoardNo & sBoardRevision

        If g_sModuleType = sModule Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Does the module check on the ticks the monitor counter allows, then refreshes the coil
    ''' buttons and the register boxes of the selected tab. Any early exit leaves the rest of the
    ''' form as it was.
    ''' </summary>
    Private Sub DisplayDIDO()
        Dim sDI() As String
        Dim sProtectMode As String
        Dim rc As Integer
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        rc = -1

        On Error Resume Next
        ' Dropping stale bytes keeps the next reply lined up with its request. If discarding
        ' raises an error, the port is treated as disconnected.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()

            Exit Sub
        End If

        Dim sRet As String = ""
        g_iSignalFrom = 1
        rc = -1
        ' m_iMonitorCount drives the module check. Any value of 2 or more, or -1 and below, is
        ' set back to 0. A value of 0 runs the type and line-setting check and sets 1. A value of
        ' 1 only advances to 2. So the check runs on the first tick and every second tick after
        ' it; the ticks between reuse m_flgPass from the last check.
        If m_iMonitorCount <= -1 Or m_iMonitorCount >= 2 Then
            m_iMonitorCount = 0
        End If

        If m_iMonitorCount <> 0 Then
            'monitoring function code
            m_iMonitorCount = m_iMonitorCount + 1
            GoTo DisplayEndOfMonitor
        End If

        m_iMonitorCount = 1

        'monitoring function code

        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display type"
        'type
#Region "Modbus 03H"
        ' Two registers at 210 give the module type. Here any protocol other than "RTU" uses
        ' ASCII, while later reads leave sRet unchanged for an unknown protocol.
        If g_sProtocol = "RTU" Then
            g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
        Else
            g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
        End If

        ' A stop request ends the poll without changing m_flgPass.
        If g_flgStopQuerying Then
            Exit Sub
        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' m_iMonitorCount is already 1, so after a command press the next tick skips the type
        ' check and reuses the previous m_flgPass.
        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' A failed check leaves m_flgPass False. Ticks that skip the check then also skip all data
        ' reads until a later check passes.
        If IsModuleMatched(g_sModule) = False Then
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearFormForTimeout(g_strErrMessage)
            Exit Sub
        End If

        ' Station 0 passes on the type check alone; the line-setting check below needs a non-zero
        ' station.
        If g_iStation = 0 Then
            m_flgPass = True
            GoTo DisplayEndOfMonitor
        End If

        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 302, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 302, 2, False)
        End If

        If g_flgStopQuerying Then
            Exit Sub
        End If

        ' Characters 3-4 map 00/01/02 to n/o/e and must equal the first character of g_sSettings.
        ' Any other code stays two characters long, never matches, and so fails the check.
        sProtectMode = Mid$(sRet, 3, 2)
        If sProtectMode = "00" Then
            sProtectMode = "n"
        ElseIf sProtectMode = "01" Then
            sProtectMode = "o"
        ElseIf sProtectMode = "02" Then
            sProtectMode = "e"
        End If

        If sProtectMode <> Mid$(g_sSettings, 1, 1) Then
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearFormForTimeout(g_strErrMessage)
            Exit Sub
        End If

        ' Characters 7-8 map 00/01 to 1/2 and are compared with the fifth character of
        ' g_sSettings.
        sProtectMode = Mid$(sRet, 7, 2)
        If sProtectMode = "00" Then
            sProtectMode = "1"
        ElseIf sProtectMode = "01" Then
            sProtectMode = "2"
        End If

        If sProtectMode <> Mid$(g_sSettings, 5, 1) Then
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearFormForTimeout(g_strErrMessage)
            Exit Sub
        Else
            m_flgPass = True
        End If
#End Region

DisplayEndOfMonitor:

Display2:
        ' Reached both after a check and on ticks that skip it, so the data reads below depend on
        ' the last stored result.
        If m_flgPass = False Then
            Exit Sub
        End If

        ReDim sDI(_coilCount - 1)
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display3"

#Region "Modbus 01H"
        If g_sProtocol = "RTU" Then
            ' Reads _coilCount coils starting at address 112.
            sRet = Modbus01H_RTU(g_iStation, 112, _coilCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus01H_ASCII(g_iStation, 112, _coilCount, False)
        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' An empty reply is treated as "00", so every coil reads 0 and every button shows CW.
        If sRet = "" Then sRet = "00"
        sRet = HexToBin(sRet)
        sRet = Reverse(sRet)

#End Region

        For i = 0 To _coilCount - 1
            ' Button i takes character i+1 of the reversed bit string. A character other than "0"
            ' or "1", including an empty one past the end of the string, leaves that button
            ' unchanged.
            sDI(i) = Mid$(sRet, i + 1, 1)

            If g_flgStopQuerying Then
                Exit Sub
            End If

            If sDI(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
                cmdDO(i).Text = "CW"
            ElseIf sDI(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
                cmdDO(i).Text = "CCW"
            End If

            ' End terminates the whole application at once, not just this poll.
            If g_flgEnd = True Then
                End
            End If

            ' This check runs after every coil, so a press during the loop stops the update
            ' partway through.
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

        Next i

        ' Only the selected tab's block is read. Each four hex characters hold one 16-bit
        ' register, shown in decimal; for example, "000A" shows as 10.
        If SSTabAQ.SelectedTab.Name = "TabAQ" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5"

            If g_sProtocol = "RTU" Then
                ' Eight registers from address 16 fill the eight AQ boxes in order.
                sRet = Modbus03H_RTU(g_iStation, 16, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 16, 8, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            txtAQ0.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            txtAQ1.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            txtAQ2.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            txtAQ3.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 17, 4)
            txtAQ4.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 21, 4)
            txtAQ5.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 25, 4)
            txtAQ6.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 29, 4)
            txtAQ7.Text = Val("&H" & sProtectMode)
        End If

        If SSTabAQ.SelectedTab.Name = "TabPA" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5 PA"

            If g_sProtocol = "RTU" Then
                ' The PA, PF and PR blocks sit 16 addresses apart (1408, 1424, 1440), with eight
                ' registers each.
                sRet = Modbus03H_RTU(g_iStation, 1408, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 1408, 8, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            txtAQ0PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            txtAQ1PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            txtAQ2PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            txtAQ3PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 17, 4)
            txtAQ4PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 21, 4)
            txtAQ5PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 25, 4)
            txtAQ6PA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 29, 4)
            txtAQ7PA.Text = Val("&H" & sProtectMode)
        End If

        If SSTabAQ.SelectedTab.Name = "TabPF" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5 PF"

            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 1424, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 1424, 8, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            PfTextBox0.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            PfTextBox1.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            PfTextBox2.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            PfTextBox3.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 17, 4)
            PfTextBox4.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 21, 4)
            PfTextBox5.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 25, 4)
            PfTextBox6.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 29, 4)
            PfTextBox7.Text = Val("&H" & sProtectMode)
        End If

        If SSTabAQ.SelectedTab.Name = "TabPR" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5 PR"

            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 1440, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 1440, 8, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            txtAQ0PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            txtAQ1PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            txtAQ2PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            txtAQ3PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 17, 4)
            txtAQ4PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 21, 4)
            txtAQ5PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 25, 4)
            txtAQ6PR.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 29, 4)
            txtAQ7PR.Text = Val("&H" & sProtectMode)
        End If

        If SSTabAQ.SelectedTab.Name = "TabABA" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5 ABA"

            If g_sProtocol = "RTU" Then
                ' The ABA and ABF blocks (1456, 1472) hold four registers each, so only four boxes
                ' are filled.
                sRet = Modbus03H_RTU(g_iStation, 1456, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 1456, 4, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            txtAQ0ABA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            txtAQ1ABA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            txtAQ2ABA.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            txtAQ3ABA.Text = Val("&H" & sProtectMode)

        End If

        If SSTabAQ.SelectedTab.Name = "TabABF" Then
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            g_sLog = Mid$(grpARModules.Text, 2, 4) & "Display5 ABF"

            If g_sProtocol = "RTU" Then
                sRet = Modbus03H_RTU(g_iStation, 1472, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sRet = Modbus03H_ASCII(g_iStation, 1472, 4, False)
            End If

            sProtectMode = Mid$(sRet, 1, 4)
            txtAQ0ABF.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 5, 4)
            txtAQ1ABF.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 9, 4)
            txtAQ2ABF.Text = Val("&H" & sProtectMode)

            sProtectMode = Mid$(sRet, 13, 4)
            txtAQ3ABF.Text = Val("&H" & sProtectMode)
        End If

        ' The grid read depends on m_iSelectedTabIndex; any value other than 0 or 1 reads no grid.
        If m_iSelectedTabIndex = 0 Then
            ReadGridAQ1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAQ2()

        End If

    End Sub

End Class
