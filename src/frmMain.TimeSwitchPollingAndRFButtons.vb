' Polls a Modbus time-switch module over SerialPort1 in RTU or ASCII form, and handles the
' RF-switch buttons on the main form. TimerSearchWTimer_Tick stops the other search timers, calls
' DisplayWTimer and then sets the status text and retunes its own interval to how long the poll
' took. DisplayWTimer checks the module type and line settings, then reads the two channel
' outputs, the next operation times and the clock through ReadRTCTimeSwitch. Every step reports
' through the shared g_strErrMessage, which must read "OK" for the next step to run. The RF
' handlers pause the search timers while a modal dialog is open, or write a four-character
' option-plus-run/stop string through UpdateRFSwitch.
Imports VB = Microsoft.VisualBasic
Imports WindowsApplication1.ClassSerialPort
Imports System.Threading.Timer

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Numeric Only"
    ''' <summary>
    ''' Keeps the seconds box numeric: backspace (8) and codes Keys.D0 to Keys.D9, which equal the
    ''' ASCII digits 48 to 57, are accepted and mark the clock as being edited, and any other key is
    ''' swallowed by turning it into ChrW(0).
    ''' </summary>
    Private Sub txtSecRTC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecRTC.KeyPress
        If Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= Keys.D0 AndAlso Asc(e.KeyChar) <= Keys.D9) Then
            ' While this flag is True, DisplayWTimer skips ReadRTCTimeSwitch, so the polled clock
            ' does not overwrite what the user is typing; the tick handler clears it again when
            ' polling resumes.
            m_flgRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdWTimer.Enabled = False
        Else
            e.KeyChar = ChrW(0)
        End If
    End Sub
#End Region

#Region "TimerSearchWTimer"

    ''' <summary>
    ''' Runs one full poll of the time-switch module. It needs an "OK" g_strErrMessage and a
    ''' validated module, so each later register read is skipped once a check fails.
    ''' </summary>
    Private Sub DisplayWTimer()
        Dim iContent As Integer
        ' A failure to discard the buffers is taken to mean the COM port is gone, so the form is
        ' switched to the disconnected state and the poll ends.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If
        g_iSignalFrom = 1
        ' ----------------------------------------------------------------------
        Dim flgModuleOK As Boolean = False
        Dim sHi, sLo As String
        Dim strData As String = ""
        System.Threading.Thread.Sleep(1)
        If m_sProtocol = "RTU" Then   'check DI/DO state
            m_sModule = Modbus03H_RTU(m_iStation, 210, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            m_sModule = Modbus03H_ASCII(m_iStation, 210, 1, False)
        End If
        ' Each Modbus transaction is followed by a pause whose length comes from the baud rate, to
        ' leave the line idle between requests.
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))
        If g_flgStopQuerying = True Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then ComIsDisconnected() : Exit Sub
        ' Only a module that answers "4848" is accepted. For any other answer the remaining reads
        ' are skipped and the status becomes "Disconnected".
        If m_sModule = "4848" Then
            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(m_iStation, 222, 4, False)
            ElseIf m_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(m_iStation, 222, 4, False)
            End If
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            If g_flgStopQuerying = True Then Exit Sub
            ' The four registers come back as 16 hex characters, and the low byte of each sits at
            ' characters 3, 7, 11 and 15. For "0001000100000001", character 3 gives "01", which
            ' maps to "o" and must match character 1 of m_sSettings.
            sHi = Mid(strData, 3, 2)
            Select Case sHi
                Case "00" : sHi = "n"
                Case "01" : sHi = "o"
                Case "02" : sHi = "e"
            End Select
            ' A device whose line settings differ from characters 1, 3 and 5 of m_sSettings counts
            ' as not connected. Control jumps past the output reads with flgModuleOK still False.
            If sHi <> Mid(m_sSettings, 1, 1) Then
                g_strErrMessage = "Disconnected"
                txtWriteIn.Text = "Off"
                GoTo OutOfSub1
            End If
            sHi = Mid(strData, 7, 2)
            Select Case sHi
                Case "00" : sHi = "7"
                Case "01" : sHi = "8"
            End Select
            If sHi <> Mid(m_sSettings, 3, 1) Then
                g_strErrMessage = "Disconnected"
                txtWriteIn.Text = "Off"
                GoTo OutOfSub1
            End If
            sHi = Mid(strData, 11, 2)
            Select Case sHi
                Case "00" : sHi = "1"
                Case "01" : sHi = "2"
            End Select
            If sHi <> Mid(m_sSettings, 5, 1) Then
                g_strErrMessage = "Disconnected"
                txtWriteIn.Text = "Off"
                GoTo OutOfSub1
            End If
            sLo = Mid(strData, 15, 2)
            ' An empty field, as from a failed read, is shown as "Off" like "00". Other values
            ' leave the box unchanged.
            If sLo = "00" OrElse sLo = "" Then
                txtWriteIn.Text = "Off"
            ElseIf sLo = "01" Then
                txtWriteIn.Text = "On"
            End If
            flgModuleOK = True
        Else   'Mismatched module,then...
            g_strErrMessage = "Disconnected"
            txtWriteIn.Text = "Off"
        End If
' Both the validation failures and the normal path arrive here. From this point flgModuleOK
' together with g_strErrMessage decides whether any more registers are read.
OutOfSub1:
        System.Threading.Thread.Sleep(1)

        If m_sProtocol = "RTU" AndAlso flgModuleOK = True AndAlso g_strErrMessage = "OK" Then
            strData = Modbus01H_RTU(m_iStation, 16, 2, False)   'do
        ElseIf m_sProtocol = "ASCII" AndAlso flgModuleOK = True AndAlso g_strErrMessage = "OK" Then
            strData = Modbus01H_ASCII(m_iStation, 16, 2, False)   'do
        End If
        If g_flgStopQuerying = True Then Exit Sub

        If (g_strErrMessage = "OK" AndAlso strData <> "") Then
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            ' The returned byte is a two-bit mask with bit 0 for channel 1 and bit 1 for channel
            ' 2. A set bit shows image 4 and a clear bit image 5, so "02" lights only channel 2.
            Select Case strData
                Case "00"
                    picWTimerCh1.Image = Image16.Images.Item(5)
                    picWTimerCh2.Image = Image16.Images.Item(5)

                Case "01"
                    picWTimerCh1.Image = Image16.Images.Item(4)
                    picWTimerCh2.Image = Image16.Images.Item(5)

                Case "02"
                    picWTimerCh1.Image = Image16.Images.Item(5)
                    picWTimerCh2.Image = Image16.Images.Item(4)

                Case "03"
                    picWTimerCh1.Image = Image16.Images.Item(4)
                    picWTimerCh2.Image = Image16.Images.Item(4)
            End Select
        Else
            picWTimerCh1.Image = Image16.Images.Item(5)
            picWTimerCh2.Image = Image16.Images.Item(5)
        End If

        System.Threading.Thread.Sleep(1)
        If m_sProtocol = "RTU" AndAlso flgModuleOK = True AndAlso g_strErrMessage = "OK" Then
            strData = Modbus03H_RTU(m_iStation, 259, 1, False)   'check if chq. version
        ElseIf m_sProtocol = "ASCII" AndAlso flgModuleOK = True AndAlso g_strErrMessage = "OK" Then
            strData = Modbus03H_ASCII(m_iStation, 259, 1, False)   'check if chq. version
        End If
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))

        ' Only when this register reads "0001" are the time format and the two next operation
        ' times read. Otherwise both time boxes are blanked.
        If strData = "0001" Then
            'Check 12/24 hr.format
            If m_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(m_iStation, 281, 1, False)   'if 12/24 hr. format
            ElseIf m_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(m_iStation, 281, 1, False)   'if 12/24 hr. format
            End If
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))

            ' Any other reply leaves iContent at 0. Neither format branch below then runs, and the
            ' next-time boxes keep their old text.
            If strData = "0000" Then
                iContent = 12
            ElseIf strData = "0001" Then
                iContent = 24
            End If

            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" Then   'check next operation time of ch1
                strData = Modbus03H_RTU(m_iStation, 200, 1, False)
            ElseIf m_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(m_iStation, 200, 1, False)
            End If
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            ' The register packs hour and minute as one byte each. For "091E", the hex "09"
            ' becomes 9 and is padded to "09", and "1E" becomes 30, giving "09:30" or To12hrFormat
            ' of it.
            sHi = Mid(strData, 1, 2)
            sHi = Val("&H" & sHi)
            sHi = IIf(Len(sHi) = 1, "0" & sHi, sHi)
            sLo = Mid(strData, 3, 2)   'min.
            sLo = Val("&H" & sLo)
            sLo = IIf(Len(sLo) = 1, "0" & sLo, sLo)
            ' "FFFF" is the reply that shows the dashes, and it is tested after the conversion so
            ' that value never reaches the time format.
            If strData = "FFFF" Then
                txtNextOpTime1.Text = "---- : ----"
            Else
                If iContent = 12 Then
                    txtNextOpTime1.Text = To12hrFormat(sHi & ":" & sLo)
                ElseIf iContent = 24 Then
                    txtNextOpTime1.Text = sHi & ":" & sLo
                End If
            End If

            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" Then   'check next operation time of ch2
                strData = Modbus03H_RTU(m_iStation, 202, 1, False)
            ElseIf m_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(m_iStation, 202, 1, False)
            End If
            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            sHi = Mid(strData, 1, 2)
            sHi = Val("&H" & sHi)
            sHi = IIf(Len(sHi) = 1, "0" & sHi, sHi)
            sLo = Mid(strData, 3, 2)   'min.
            sLo = Val("&H" & sLo)
            sLo = IIf(Len(sLo) = 1, "0" & sLo, sLo)
            If strData = "FFFF" Then
                txtNextOpTime2.Text = "---- : ----"
            Else
                If iContent = 12 Then
                    txtNextOpTime2.Text = To12hrFormat(sHi & ":" & sLo)
                ElseIf iContent = 24 Then
                    txtNextOpTime2.Text = sHi & ":" & sLo
                End If
            End If
        Else
            txtNextOpTime1.Text = ""
            txtNextOpTime2.Text = ""
        End If

        If g_flgStopQuerying = True Then Exit Sub
        ' A successful poll refreshes the clock unless the user is editing it. A failed one clears
        ' the time-switch display.
        If flgModuleOK = True AndAlso g_strErrMessage = "OK" Then
            If m_flgRTCTextChanged = False Then
                ReadRTCTimeSwitch(False)
            End If
        Else
            Call ClearWTimerForTimeout()
        End If

    End Sub

    ''' <summary>
    ''' Reads four clock registers (weekday, hour, minute, second) into the RTC controls. Returns
    ''' False only on a failed read and True otherwise, including when querying was stopped
    ''' mid-read.
    ''' </summary>
    Private Function ReadRTCTimeSwitch(ByVal flgAlarm As Boolean) As Boolean
        Dim strData, sLo, sHi As String
        strData = ""
        System.Threading.Thread.Sleep(1)
        If m_sProtocol = "RTU" Then   'check RTC time
            strData = Modbus03H_RTU(m_iStation, 249, 4, False)
        ElseIf m_sProtocol = "ASCII" Then
            strData = Modbus03H_ASCII(m_iStation, 249, 4, False)
        End If
        If g_flgStopQuerying = True Then Return True
        If (g_strErrMessage = "OK" AndAlso strData <> "") Then

            System.Threading.Thread.Sleep(Delay(m_iBaudRate))
            ' As in DisplayWTimer, the value is the low byte of each register, at characters 3, 7,
            ' 11 and 15. A weekday byte outside "00" to "06" leaves the combo box unchanged.
            sHi = Mid(strData, 3, 2)
            Select Case sHi
                Case "00" : cboWeekdayRTC.Text = "Sun"
                Case "01" : cboWeekdayRTC.Text = "Mon"
                Case "02" : cboWeekdayRTC.Text = "Tue"
                Case "03" : cboWeekdayRTC.Text = "Wed"
                Case "04" : cboWeekdayRTC.Text = "Thu"
                Case "05" : cboWeekdayRTC.Text = "Fri"
                Case "06" : cboWeekdayRTC.Text = "Sat"
            End Select
            sHi = Mid(strData, 7, 2)
            ' Hex becomes decimal and is padded to two digits, so "0B" gives 11 and "05" gives
            ' "05".
            sHi = Val("&H" & sHi)
            txtHourRTC.Text = IIf(Len(sHi) = 2, sHi, "0" & sHi)
            sLo = Mid(strData, 11, 2)
            sLo = Val("&H" & sLo)   'min.
            txtMinRTC.Text = IIf(Len(sLo) = 2, sLo, "0" & sLo)
            sLo = Mid(strData, 15, 2)
            sLo = Val("&H" & sLo)   'sec.
            txtSecRTC.Text = IIf(Len(sLo) = 2, sLo, "0" & sLo)
            ' After the refresh, the text of the box recorded in m_iFocusOnWho is selected again
            ' (two characters), so the user's selection survives each poll. Value 1 selects
            ' nothing.
            If m_iFocusOnWho = 1 Then   'weekday
            ElseIf m_iFocusOnWho = 2 Then   'hour
                txtHourRTC.SelectionLength = 2
            ElseIf m_iFocusOnWho = 3 Then   'min.
                txtMinRTC.SelectionLength = 2
            ElseIf m_iFocusOnWho = 4 Then   'sec.
                txtSecRTC.SelectionLength = 2
            End If

        Else
            Call ClearWTimerForTimeout()
            ' When the port itself is lost, the selected module's nodes are removed. flgAlarm
            ' decides whether the error is also shown to the user.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Call RemoveModuleNodes(g_SelectedNode)
            If flgAlarm = True Then VB.MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Polls the time-switch module on each tick and sets the timer's own period to the measured
    ''' poll time plus a margin.
    ''' </summary>
    Private Sub TimerSearchWTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearchWTimer.Tick
        Dim Interval1, TimeBegin As Long
        Dim TimeDelay As Long = 150
        Dim TimeComplete As Long
        ' The other search timers are stopped so that only this poll uses the port.
        TimerSearch.Enabled = False
        TimerSearchAudio.Enabled = False
        TimerSearch1188.Enabled = False
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearchWTimer.Enabled = False
            Exit Sub
        End If
        ' This is a millisecond timestamp. The tick count divided by TicksPerMillisecond is
        ' rounded into a Long.
        TimeBegin = Now.Ticks / TimeSpan.TicksPerMillisecond
        If m_flgQueryDIDO = True Then
            DisplayWTimer()
        End If

        ' The poll may have disabled this timer, and then nothing more is done on this tick.
        If TimerSearchWTimer.Enabled = False Then Exit Sub
        ' This message is cleared back to "OK" and the status text is left as it was for this one
        ' tick.
        If g_strErrMessage = g_str0921 Then g_strErrMessage = "OK" : Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub
        If g_strErrMessage = "OK" Then
            ' When the status has just changed back to "Polling", the RTC edit buttons are reset,
            ' the edit flag is cleared and the version is read again once. Later successful ticks
            ' skip this.
            If Status4.Text <> "Polling" Then
                cmdRestoreRTC.Enabled = False
                cmdUpdateRTC.Enabled = False
                cmdWTimer.Enabled = True
                m_flgRTCTextChanged = False
                System.Threading.Thread.Sleep(Delay(m_iBaudRate))
                ReadVersion(txtVerTS)
            End If
            Status4.Text = "Polling"
        Else
            If g_strErrMessage = "Mismatched module" Then
                Status4.Text = g_strErrMessage
            Else
                Status4.Text = "Disconnected"
            End If
        End If
        ' Errors from here on, such as setting an invalid Interval, are ignored so the tick always
        ' finishes.
        On Error Resume Next
        TimeComplete = Now.Ticks / TimeSpan.TicksPerMillisecond
        ' The next period is the elapsed time plus 150 ms, changed only when it differs by more
        ' than 50 ms. For a 400 ms poll and a 200 ms interval, Interval1 is 550, the gap is 350,
        ' and the interval becomes 600.
        Interval1 = TimeComplete - TimeBegin + TimeDelay
        If Math.Abs(TimerSearchWTimer.Interval - Interval1) > 50 Then TimerSearchWTimer.Interval = Interval1 + 50
    End Sub

#End Region

#Region "RF Settings"
    Private Sub cmdRFSettings1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings1.Click
        Call cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings2.Click
        Call cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings3.Click
        Call cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings5.Click
        Call cmdRFSettingsClick()
    End Sub

    ''' <summary>
    ''' Shared by the RF settings buttons. Does nothing but warn unless the last poll ended "OK",
    ''' and it passes the link parameters to RuleForm.
    ''' </summary>
    Private Sub cmdRFSettingsClick()
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            VB.MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The display and search timers stay off while the modal dialog is open and start again
        ' after a baud-rate pause once it closes.
        TimerDisplay.Enabled = False
        TimerSearch.Enabled = False
        g_flgRedo = True
        RuleForm.f_sProtocol = m_sProtocol
        RuleForm.f_iBaudRate = m_iBaudRate
        RuleForm.f_iStation = m_iStation
        RuleForm.f_sSettings = m_sSettings
        RuleForm.ShowDialog()
        Me.Cursor = Cursors.Default
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))
        TimerSearch.Enabled = True
        TimerDisplay.Enabled = True
    End Sub
    Private Sub btnRFMoreInfo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo1.Click
        Call btnRFMoreInfoClick()
    End Sub

    Private Sub btnRFMoreInfo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo2.Click
        Call btnRFMoreInfoClick()
    End Sub

    Private Sub btnRFMoreInfo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo3.Click
        Call btnRFMoreInfoClick()
    End Sub

    Private Sub btnRFMoreInfo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo4.Click
        Call btnRFMoreInfoClick()
    End Sub

    Private Sub btnRFMoreInfo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRFMoreInfo5.Click
        Call btnRFMoreInfoClick()
    End Sub

    ''' <summary>
    ''' Shared by the five more-info buttons. Uses the same "OK" check and the same timer pause as
    ''' cmdRFSettingsClick, but shows frmSMFlag instead.
    ''' </summary>
    Private Sub btnRFMoreInfoClick()
        Me.Cursor = Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(1000)
            VB.MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        TimerDisplay.Enabled = False
        TimerSearch.Enabled = False
        frmSMFlag.f_sProtocol = m_sProtocol
        frmSMFlag.f_iBaudRate = m_iBaudRate
        frmSMFlag.f_iStation = m_iStation
        frmSMFlag.f_sSettings = m_sSettings
        frmSMFlag.ShowDialog()
        Me.Cursor = Cursors.Default
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))
        TimerSearch.Enabled = True
        TimerDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the RF switch state back from the device, then runs SettingParams_Main. Stops early if
    ''' CommandButtonPreHandle refuses or if the serial buffers cannot be cleared.
    ''' </summary>
    Private Sub cmdRFRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRestore.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If
        m_flgReadHigh = True

        Call ReadRFSwitch(True, True)

        SettingParams_Main(TimerSearch)

    End Sub

    ''' <summary>
    ''' Builds the four-character value from the output option and the run/stop state. For the clear
    ''' option with Run active, this gives "01" &amp; "01" = "0101".
    ''' </summary>
    Private Sub cmdRFUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFUpdate.Click
        Dim strDataOK As String
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        strDataOK = ""
        ' If neither option is checked, the previous m_sRFOutputOptions is kept.
        If optKeepRFValue.Checked = True Then
            m_sRFOutputOptions = "00"
        ElseIf optClearRFValue.Checked = True Then
            m_sRFOutputOptions = "01"
        End If

        ' If neither button's Tag is 1, strDataOK stays empty when it is passed to UpdateRFSwitch.
        If cmdRFStop.Tag = 1 Then
            strDataOK = m_sRFOutputOptions & "00"
        ElseIf cmdRFRun.Tag = 1 Then
            strDataOK = m_sRFOutputOptions & "01"
        End If

        m_flgReadHigh = True
        Call UpdateRFSwitch(strDataOK, g_strUpdateSuccess)

    End Sub

    ''' <summary>
    ''' Does nothing if Run is already marked active by Tag = 1. Otherwise it writes the current
    ''' output option with "01", sets m_flgReadHigh to False and reports "OK" instead of
    ''' g_strUpdateSuccess.
    ''' </summary>
    Private Sub cmdRFRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFRun.Click
        Dim strDataOK As String
        If cmdRFRun.Tag = 1 Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        strDataOK = ""
        m_flgReadHigh = False
        strDataOK = m_sRFOutputOptions & "01"

        Call UpdateRFSwitch(strDataOK, "OK")
    End Sub

    ''' <summary>
    ''' Mirrors cmdRFRun_Click but writes "00" as the run/stop part, keeping the stored output
    ''' option.
    ''' </summary>
    Private Sub cmdRFStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFStop.Click
        Dim strDataOK As String
        If cmdRFStop.Tag = 1 Then Exit Sub
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        strDataOK = ""
        m_flgReadHigh = False
        strDataOK = m_sRFOutputOptions & "00"
        Call UpdateRFSwitch(strDataOK, "OK")
    End Sub
#End Region

End Class
