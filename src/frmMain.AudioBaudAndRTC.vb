' Drives an audio module and a real-time clock from the main form over a serial Modbus link, and
' filters the text boxes and combo boxes that feed those requests. Most command handlers keep the
' same order. CommandButtonPreHandle must pass, the port buffers are discarded under On Error
' Resume Next, and Modbus requests go out with pauses sized by Delay(m_iBaudRate). Then
' g_strErrMessage and the returned text choose between ComIsDisconnected or RemoveModuleNodes,
' SettingForTimeout_Main, and SettingParams_Main or SettingForUpdateOK_Main. Play, cycle, stop and
' volume send raw function-06 frames whose echo must match, while the clock and audio-setting
' buttons write and read numbered registers. Key and focus handlers share m_iFocusOnWho,
' m_flgRTCTextChanged, m_flgPressDel and m_sPreCboText to decide when an edit counts and which
' buttons are enabled.
Imports System.Threading
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends a Stop frame and then a frame that carries sCode and the zero-based section from
    ''' txtSection; cmdPlaySec passes "01" and cmdCycle passes "02". Both replies must equal the
    ''' frame sent, or SettingForTimeout_Main reports the module as disconnected with style 48,
    ''' which is MsgBoxStyle.Exclamation.
    ''' </summary>
    Private Sub AudioOperation1(ByVal sCode As String, ByVal sAction As String)

        Dim sTxData As String
        Dim sRxData As String
        Dim sSectionHex As String

        ' Nothing is sent when the pre-handle check fails, and each validation exit below turns
        ' TimerSearchAudio back on itself.
        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub

        If Not (IsNumeric(Trim(txtSection.Text))) Then
            txtSection.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub

        ElseIf Val(txtSection.Text) < 1 OrElse Val(txtSection.Text) > 50 Then
            txtSection.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        ' Writes back the parsed number, so " 07" becomes "7"; this also fires
        ' txtSection_TextChanged, which stores the section in the module's entry.
        txtSection.Text = Val(Trim(txtSection.Text))

        ' From here on, errors don't throw, so Err.Number is checked right after the two discards,
        ' and a failure there is treated as a lost port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        sRxData = ""

        Thread.Sleep(1)     'Modify on SS-003 20070614
        ' The station is written as two upper-case hex digits, so station 1 gives "010600000000"
        ' and station 26 gives "1A0600000000"; only stations 0 to 255 fit in the two digits.
        sTxData = Microsoft.VisualBasic.Right("0" & Hex(m_iStation), 2) & "0600000000"    'Stop function

        ' If m_sProtocol is neither "RTU" nor "ASCII", nothing is sent, and the empty sRxData then
        ' fails the echo check below.
        If m_sProtocol = "RTU" Then
            sRxData = modModbusRTU.ModbusSelf_RTU("Stop", sTxData)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = modModbusASCII.ModbusSelf_ASCII("Stop", sTxData)
        End If
        Thread.Sleep(Delay(m_iBaudRate))

        ' This matches the exact text built in the discard-failure branch, so a lost port is told
        ' apart from a plain wrong reply.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' The device must echo the frame unchanged. Any difference, including an empty reply, ends
        ' here before the section command is sent.
        If sTxData <> sRxData Then
            SettingForTimeout_Main("The audio module is disconnected", 48, TimerSearchAudio)
            Exit Sub
        End If

        ' Sections are 1-based on screen and 0-based on the wire: section 12 gives Hex(11) = "B",
        ' padded to "0B", and section 50 gives "31".
        sSectionHex = Microsoft.VisualBasic.Right("0" & Hex(Val(txtSection.Text) - 1), 2)
        ' Example: station 1, Play ("01") and section 12 give "01060000010B".
        sTxData = Microsoft.VisualBasic.Right("0" & Hex(m_iStation), 2) & "060000" & sCode & sSectionHex
        Thread.Sleep(1)

        If m_sProtocol = "RTU" Then
            sRxData = modModbusRTU.ModbusSelf_RTU(sAction, sTxData)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = modModbusASCII.ModbusSelf_ASCII(sAction, sTxData)
        End If
        Thread.Sleep(Delay(m_iBaudRate))

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If sTxData <> sRxData Then
            SettingForTimeout_Main("The audio module is disconnected", 48, TimerSearchAudio)
            Exit Sub
        End If

        ' Reached only after both echoes matched.
        SettingParams_Main(TimerSearchAudio)

    End Sub

    Private Sub cmdStopSec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStopSec.Click
        ' Stop uses code "00"; AudioOperation2 appends the "00" low byte.
        AudioOperation2("00", "Stop")
    End Sub

    Private Sub cmdLouder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLouder.Click
        AudioOperation2("03", "Louder")
    End Sub

    Private Sub cmdSofter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSofter.Click
        AudioOperation2("04", "Softer")
    End Sub

    ''' <summary>
    ''' Sends a single function-06 frame with sCode as the high byte and "00" as the low byte:
    ''' station 1 with Louder gives "010600000300", and with Softer gives "010600000400". Unlike
    ''' AudioOperation1, it takes no section and sends no Stop frame first.
    ''' </summary>
    Private Sub AudioOperation2(ByVal sCode As String, ByVal sAction As String)

        Dim sTxData As String
        Dim sRxData As String

        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        sRxData = ""

        Thread.Sleep(1)     'Modify on SS-003 20070614
        sTxData = Microsoft.VisualBasic.Right("0" & Hex(m_iStation), 2) & "060000" & sCode & "00"

        If m_sProtocol = "RTU" Then
            sRxData = modModbusRTU.ModbusSelf_RTU(sAction, sTxData)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = modModbusASCII.ModbusSelf_ASCII(sAction, sTxData)
        End If
        ' The baud-dependent pause runs before the reply is judged, so it happens on both the
        ' success and the failure paths.
        Thread.Sleep(Delay(m_iBaudRate))

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' Once the port check passes, success here is judged only by the echo.
        If sTxData <> sRxData Then
            SettingForTimeout_Main("The audio module is disconnected", 48, TimerSearchAudio)
            Exit Sub
        End If

        SettingParams_Main(TimerSearchAudio)

    End Sub

    ''' <summary>
    ''' All eleven baud-rate check boxes route to the one shared handler below.
    ''' </summary>
    Private Sub chkBaudRate0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate0.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate1.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate2.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate3.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate4.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate5.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate6.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate7.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate8.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate9.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBaudRate10.CheckedChanged
        chkBaudRate_CheckedChanged()
    End Sub

    Private Sub chkBaudRate_CheckedChanged()
    End Sub

    ''' <summary>
    ''' Rereads the clock from the device into the RTC fields and discards unsaved edits. The change
    ''' flag is cleared, Restore and Update are disabled, and cmdWTimer is enabled and focused
    ''' before any port access.
    ''' </summary>
    Private Sub cmdRestoreRTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreRTC.Click

        Dim flgOK As Boolean

        If CommandButtonPreHandle(TimerSearchWTimer) = False Then Exit Sub
        m_flgRTCTextChanged = False

        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdWTimer.Enabled = True
        cmdWTimer.Focus()

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' flgOK decides only whether the confirmation shows; SettingParams_Main runs after the 250
        ' ms pause whether or not the read worked.
        flgOK = ReadRTCTimeSwitch(True)

        Thread.Sleep(250)

        SettingParams_Main(TimerSearchWTimer)

        If flgOK = True Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
        End If

    End Sub

    ''' <summary>
    ''' Writes weekday, hour, minute and second to registers 249, 250, 251 and 252 in that order,
    ''' and runs the same disconnect and timeout check after each write. A failure part way through
    ''' leaves the earlier registers already written.
    ''' </summary>
    Private Sub cmdUpdateRTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateRTC.Click

        Dim sTxData As String
        Dim sRxData As String
        Dim sHex As String
        Dim sWeekdayTemp As String

        ' Returns before CommandButtonPreHandle when g_iCOMPort is 99, so no button state changes
        ' in that case.
        If g_iCOMPort = 99 Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearchWTimer) = False Then Exit Sub
        m_flgRTCTextChanged = False

        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdWTimer.Enabled = True
        cmdWTimer.Focus()

        sRxData = ""
        sTxData = ""
        sWeekdayTemp = ""

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Only the seven three-letter names map to a value, from Sun = 0 through Sat = 6; any
        ' other text leaves sWeekdayTemp empty.
        If cboWeekdayRTC.Text = "Sun" Then
            sWeekdayTemp = "0000"
        ElseIf cboWeekdayRTC.Text = "Mon" Then
            sWeekdayTemp = "0001"
        ElseIf cboWeekdayRTC.Text = "Tue" Then
            sWeekdayTemp = "0002"
        ElseIf cboWeekdayRTC.Text = "Wed" Then
            sWeekdayTemp = "0003"
        ElseIf cboWeekdayRTC.Text = "Thu" Then
            sWeekdayTemp = "0004"
        ElseIf cboWeekdayRTC.Text = "Fri" Then
            sWeekdayTemp = "0005"
        ElseIf cboWeekdayRTC.Text = "Sat" Then
            sWeekdayTemp = "0006"
        End If

        Thread.Sleep(Delay(m_iBaudRate))
        Thread.Sleep(Delay(m_iBaudRate))

        ' With an empty weekday no request is sent, sRxData stays empty, and the check below takes
        ' the timeout branch.
        If m_sProtocol = "RTU" And sWeekdayTemp <> "" Then
            sRxData = Modbus06H_RTU(m_iStation, 249, sWeekdayTemp, False)
        ElseIf m_sProtocol = "ASCII" And sWeekdayTemp <> "" Then
            sRxData = Modbus06H_ASCII(m_iStation, 249, sWeekdayTemp, False)
        End If

        ' A lost port removes the module's nodes from the tree and shows the error here, without
        ' calling ClearWTimerForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        ElseIf sRxData = "" OrElse (sRxData <> "" AndAlso g_strErrMessage <> "OK") Then
            ClearWTimerForTimeout()
            SettingForTimeout_Main(g_strTimeout, 48, TimerSearchWTimer)
            Exit Sub
        End If

        Thread.Sleep(Delay(m_iBaudRate))
        Thread.Sleep(Delay(m_iBaudRate))

        ' The hour text goes to the write as it stands in the box, which its handlers keep within
        ' 0 to 23 and pad to two digits.
        sHex = txtHourRTC.Text
        sTxData = Microsoft.VisualBasic.Right("000" & Hex(sHex), 4)
        Thread.Sleep(1)     'Modify on SS-003 20070614

        If m_sProtocol = "RTU" Then
            sRxData = Modbus06H_RTU(m_iStation, 250, sHex, False)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = Modbus06H_ASCII(m_iStation, 250, sHex, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        ElseIf sRxData = "" OrElse (sRxData <> "" AndAlso g_strErrMessage <> "OK") Then
            ClearWTimerForTimeout()
            SettingForTimeout_Main(g_strTimeout, 48, TimerSearchWTimer)
            Exit Sub
        End If

        Thread.Sleep(Delay(m_iBaudRate))
        Thread.Sleep(Delay(m_iBaudRate))

        ' The minute goes to register 251; the txtMinRTC handlers keep it within 0 to 59.
        sHex = txtMinRTC.Text
        sTxData = Microsoft.VisualBasic.Right("000" & Hex(sHex), 4)
        Thread.Sleep(1)     'Modify on SS-003 20070614

        If m_sProtocol = "RTU" Then
            sRxData = Modbus06H_RTU(m_iStation, 251, sHex, False)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = Modbus06H_ASCII(m_iStation, 251, sHex, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        ElseIf sRxData = "" OrElse (sRxData <> "" AndAlso g_strErrMessage <> "OK") Then
            ClearWTimerForTimeout()
            SettingForTimeout_Main(g_strTimeout, 48, TimerSearchWTimer)
            Exit Sub
        End If

        Thread.Sleep(Delay(m_iBaudRate))
        Thread.Sleep(Delay(m_iBaudRate))

        ' The second goes to register 252, the last write in the sequence.
        sHex = txtSecRTC.Text
        sTxData = Microsoft.VisualBasic.Right("000" & Hex(sHex), 4)
        Thread.Sleep(1)     'Modify on SS-003 20070614

        If m_sProtocol = "RTU" Then
            sRxData = Modbus06H_RTU(m_iStation, 252, sHex, False)
        ElseIf m_sProtocol = "ASCII" Then
            sRxData = Modbus06H_ASCII(m_iStation, 252, sHex, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        ElseIf sRxData = "" OrElse (sRxData <> "" AndAlso g_strErrMessage <> "OK") Then
            ClearWTimerForTimeout()
            SettingForTimeout_Main(g_strTimeout, 48, TimerSearchWTimer)
            Exit Sub
        End If

        Thread.Sleep(Delay(m_iBaudRate))
        Thread.Sleep(Delay(m_iBaudRate))

        ' Style 64 is MsgBoxStyle.Information, and this is the only success exit.
        SettingForUpdateOK_Main(g_strUpdateSuccess & Space(6), 64, TimerSearchWTimer, True)

    End Sub

    ''' <summary>
    ''' Runs on the timeout path of cmdUpdateRTC. It blanks all four clock fields and sets Status4
    ''' to Disconnected with image 3 of Image16.
    ''' </summary>
    Private Sub ClearWTimerForTimeout()

        cboWeekdayRTC.Text = ""
        txtHourRTC.Text = ""
        txtMinRTC.Text = ""
        txtSecRTC.Text = ""

        Status4.Text = "Disconnected"
        Status4.Image = Image16.Images(3)

    End Sub

    ''' <summary>
    ''' Opens the time-switch dialog only while g_strErrMessage is "OK"; otherwise it waits one
    ''' second under the wait cursor and shows message 9035.
    ''' </summary>
    Private Sub cmdWTimer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdWTimer.Click

        If g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.WaitCursor
            Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
        Else
            ' Both polling timers are stopped before the modal dialog, which receives the
            ' protocol, baud rate, station and settings. They restart only after the dialog closes
            ' and a baud-dependent pause passes.
            TimerDisplay.Enabled = False
            TimerSearchWTimer.Enabled = False

            g_flgRedo = True
            frmWTimer.f_sProtocol = m_sProtocol
            frmWTimer.f_iBaudRate = m_iBaudRate
            frmWTimer.f_iStation = m_iStation
            frmWTimer.f_sSettings = m_sSettings

            Me.Cursor = Cursors.WaitCursor
            frmWTimer.ShowDialog()
            Me.Cursor = Cursors.Default
            Thread.Sleep(Delay(m_iBaudRate))

            TimerSearchWTimer.Enabled = True
            TimerDisplay.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' A weekday change counts only when m_iFocusOnWho was armed by DropDown or by an Up/Down key.
    ''' Because the text is compared with the m_sWeekday saved at DropDown, choosing the same day
    ''' again enables nothing.
    ''' </summary>
    Private Sub cboWeekdayRTC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWeekdayRTC.TextChanged

        If m_iFocusOnWho = 0 Then Exit Sub

        If m_sWeekday = cboWeekdayRTC.Text Then
            m_flgRTCTextChanged = False
        Else
            m_flgRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdWTimer.Enabled = False
        End If

        ' Disarms after one change, so text set later by code, such as the blanking in
        ' ClearWTimerForTimeout, is ignored.
        m_iFocusOnWho = 0

    End Sub

    ''' <summary>
    ''' Arms the change check and remembers the current day for the comparison in TextChanged.
    ''' </summary>
    Private Sub cboWeekdayRTC_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWeekdayRTC.DropDown
        m_flgRTCTextChanged = True
        m_iFocusOnWho = 1
        m_sWeekday = cboWeekdayRTC.Text
    End Sub

    Private Sub cboWeekdayRTC_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWeekdayRTC.DropDownClosed
        m_flgRTCTextChanged = False
    End Sub

    ''' <summary>
    ''' Delete is remembered here and undone in KeyUp; m_flgPressDel and m_sPreCboText are shared
    ''' with the two play-mode combo boxes.
    ''' </summary>
    Private Sub cboWeekdayRTC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboWeekdayRTC.KeyDown

        If e.KeyCode = Keys.Delete Then         'Modify on SS-002 20070518
            m_sPreCboText = cboWeekdayRTC.Text
            m_flgPressDel = True
            Exit Sub
        Else
            m_flgPressDel = False
        End If

        If Not (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) Then
            Exit Sub
        End If

        ' At the ends of the list, Up on Sun and Down on Sat leave the text as it is, so the check
        ' is not armed.
        If cboWeekdayRTC.Text = "Sun" AndAlso e.KeyCode = Keys.Up Then
            Exit Sub
        ElseIf cboWeekdayRTC.Text = "Sat" AndAlso e.KeyCode = Keys.Down Then
            Exit Sub
        End If

        m_flgRTCTextChanged = True
        m_iFocusOnWho = 1

    End Sub

    Private Sub cboWeekdayRTC_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboWeekdayRTC.KeyUp
        If m_flgPressDel = True Then cboWeekdayRTC.Text = m_sPreCboText     'Modify on SS-002 20070518
    End Sub

    ''' <summary>
    ''' Dropping every typed character keeps the weekday to one of the list entries.
    ''' </summary>
    Private Sub cboWeekdayRTC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboWeekdayRTC.KeyPress
        e.KeyChar = ""                          'Modify on SS-002 20070518
    End Sub

    ''' <summary>
    ''' Clamps only while the hour box has focus (m_iFocusOnWho = 2), so typing 2 and then 7 shows
    ''' 23.
    ''' </summary>
    Private Sub txtHourRTC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourRTC.TextChanged

        If m_iFocusOnWho = 0 Then Exit Sub

        If Val(txtHourRTC.Text) > 23 Then
            txtHourRTC.Text = "23"
        End If

    End Sub

    Private Sub txtHourRTC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourRTC.GotFocus
        m_iFocusOnWho = 2
    End Sub

    ''' <summary>
    ''' Pads on leaving: "7" becomes "07" and an empty box becomes "00". The one-digit case is
    ''' tested first, so the two checks never both apply; the focus state is then reset.
    ''' </summary>
    Private Sub txtHourRTC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourRTC.Leave

        If Len(txtHourRTC.Text) = 1 Then
            txtHourRTC.Text = "0" & txtHourRTC.Text
        End If

        If Len(txtHourRTC.Text) = 0 Then
            txtHourRTC.Text = "00"
        End If

        m_iFocusOnWho = 0

    End Sub

    ''' <summary>
    ''' Lets through only backspace (code 8) and digits 0 to 9 (codes 48 to 57). Any accepted key
    ''' marks the clock as edited, which enables Restore and Update and disables cmdWTimer until one
    ''' of them runs.
    ''' </summary>
    Private Sub txtHourRTC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourRTC.KeyPress

        If (Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57)) Then 'Integer
            e.KeyChar = ""                          'Modify on SS-002 20070518
        Else
            m_flgRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdWTimer.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Same clamp as the hour box with 59 as the limit, active only while m_iFocusOnWho = 3.
    ''' </summary>
    Private Sub txtMinRTC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinRTC.TextChanged

        If m_iFocusOnWho = 0 Then Exit Sub

        If Val(txtMinRTC.Text) > 59 Then
            txtMinRTC.Text = "59"
        End If

    End Sub

    Private Sub txtMinRTC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinRTC.GotFocus
        m_iFocusOnWho = 3
    End Sub

    ''' <summary>
    ''' Same two-digit padding as the hour box.
    ''' </summary>
    Private Sub txtMinRTC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinRTC.Leave

        If Len(txtMinRTC.Text) = 1 Then
            txtMinRTC.Text = "0" & txtMinRTC.Text
        End If

        If Len(txtMinRTC.Text) = 0 Then
            txtMinRTC.Text = "00"
        End If

        m_iFocusOnWho = 0

    End Sub

    ''' <summary>
    ''' Same filter and button switch as txtHourRTC_KeyPress.
    ''' </summary>
    Private Sub txtMinRTC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinRTC.KeyPress

        If (Asc(e.KeyChar) <> 8 AndAlso (Asc(e.KeyChar) < 48 OrElse Asc(e.KeyChar) > 57)) Then 'Integer
            e.KeyChar = ""                          'Modify on SS-002 20070518
        Else
            m_flgRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdWTimer.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The seconds box clamps at 59, active only while m_iFocusOnWho = 4.
    ''' </summary>
    Private Sub txtSecRTC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecRTC.TextChanged

        If m_iFocusOnWho = 0 Then Exit Sub

        If Val(txtSecRTC.Text) > 59 Then
            txtSecRTC.Text = "59"
        End If

    End Sub

    Private Sub txtSecRTC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecRTC.GotFocus
        m_iFocusOnWho = 4
    End Sub

    Private Sub txtSecRTC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSecRTC.Leave

        If Len(txtSecRTC.Text) = 1 Then
            txtSecRTC.Text = "0" & txtSecRTC.Text
        End If

        If Len(txtSecRTC.Text) = 0 Then
            txtSecRTC.Text = "00"
        End If

        m_iFocusOnWho = 0

    End Sub

#Region "Audio 3030"
    ''' <summary>
    ''' Reads register 66 and shows it as the play mode and section in the POAO controls. The high
    ''' byte selects Stop, Direct or Cycle and the low byte is the 0-based section, so "010B" shows
    ''' Direct and section 12. A mode byte other than 00 to 02 leaves the combo unchanged.
    ''' </summary>
    Private Function ReadPOAP(ByVal flgAlarm As Boolean) As Boolean
        Dim sSection As String
        Dim sPlayMode As String
        Dim strTempValue As String

        ' When g_sGartatiaKey equals that literal, Exit Function returns the default False and no
        ' request is sent.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        strTempValue = ""

        Thread.Sleep(1)
        If m_sProtocol = "RTU" Then
            strTempValue = Modbus03H_RTU(m_iStation, 66, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            strTempValue = Modbus03H_ASCII(m_iStation, 66, 1, False)
        End If

        ' A set g_flgStopQuerying returns True before the reply is looked at, so the fields keep
        ' their old values.
        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And strTempValue <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearForTimeoutAudio()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        sPlayMode = Mid(strTempValue, 1, 2)
        If sPlayMode = "00" Then
            cboPlayModePOAO.Text = "Stop"
        ElseIf sPlayMode = "01" Then
            cboPlayModePOAO.Text = "Direct"
        ElseIf sPlayMode = "02" Then
            cboPlayModePOAO.Text = "Cycle"
        End If

        sSection = Mid(strTempValue, 3, 2)
        ' Val with "&H" reads the byte as hex, so "0B" is 11 and is shown as 12.
        txtSectionPOAO.Text = Val("&H" & sSection) + 1
        Return True
    End Function

    ''' <summary>
    ''' Reads register 65 into the CFS play mode and section, then register 64 into the timeout box.
    ''' It returns True only when both reads pass or querying was stopped.
    ''' </summary>
    Private Function ReadCFSAudio(ByVal flgAlarm As Boolean) As Boolean
        Dim iHexValue As Integer
        Dim sSection As String
        Dim sPlayMode As String
        Dim strTempValue As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        strTempValue = ""

        Thread.Sleep(1)
        If m_sProtocol = "RTU" Then
            strTempValue = Modbus03H_RTU(m_iStation, 65, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            strTempValue = Modbus03H_ASCII(m_iStation, 65, 1, False)
        End If

        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And strTempValue <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearForTimeoutAudio()
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        sPlayMode = Mid(strTempValue, 1, 2)
        If sPlayMode = "00" Then
            cboPlayModeCFS.Text = "Stop"
        ElseIf sPlayMode = "01" Then
            cboPlayModeCFS.Text = "Direct"
        ElseIf sPlayMode = "02" Then
            cboPlayModeCFS.Text = "Cycle"
        End If

        sSection = Mid(strTempValue, 3, 2)
        txtSectionCFS.Text = Val("&H" & sSection) + 1

        g_iSignalFrom = 2
        sSection = ""

        Thread.Sleep(1)
        If m_sProtocol = "RTU" Then
            sSection = Modbus03H_RTU(m_iStation, 64, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            sSection = Modbus03H_ASCII(m_iStation, 64, 1, False)
        End If

        If g_flgStopQuerying = True Then
            Return True
        ElseIf g_strErrMessage = "OK" And sSection <> "" Then
            Thread.Sleep(Delay(m_iBaudRate))
        Else
            ' On this second failure the audio fields are not cleared; with flgAlarm set, only the
            ' message is shown.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            End If
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            Return False
        End If

        ' Register 64 holds tenths of a second. Example: "0064" becomes "100", which shows as
        ' "10" & sep & "0".
        sSection = CInt("&H" & sSection)
        ' Values below 10 get a leading zero: "0005" is 5, which gives 0 & sep & "5".
        iHexValue = CInt(sSection)
        iHexValue = iHexValue \ 10
        txtTimeoutAudio.Text = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(sSection, 1)

        Return True
    End Function

    ''' <summary>
    ''' Rereads the CFS play mode, section and timeout from the device, replacing any unsaved edits.
    ''' </summary>
    Private Sub cmdRestoreCFSAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFSAudio.Click
        Dim bRet As Boolean
        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        ' The success message is shown only if every read succeeded. SettingParams_Main runs
        ' either way.
        bRet = ReadCFSAudio(True)
        SettingParams_Main(TimerSearchAudio)
        If bRet = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    ''' <summary>
    ''' Writes the CFS play-mode word to register 65, then the timeout in tenths to register 64, and
    ''' reads 64 back to display it. Each step must succeed before the next one runs, and any
    ''' failure clears the audio fields through ClearForTimeoutAudio.
    ''' </summary>
    Private Sub cmdUpdateCFSAudio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFSAudio.Click
        Dim iHexValue As Integer
        Dim iTemp As Integer
        Dim sPlayMode As String
        Dim sReadVal As String
        Dim strSection As String
        Dim strWriteValue As String
        Dim sRegValue As String

        If g_iCOMPort = 99 Then Exit Sub
        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub

        If IsNumeric(txtSectionCFS.Text) = False Then
            txtSectionCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        ' Same inclusive 1 to 50 range as AudioOperation1.
        If Val(txtSectionCFS.Text) < 1 Or Val(txtSectionCFS.Text) > 50 Then
            txtSectionCFS.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        ' Only a numeric check is made here; the upper bound is enforced by
        ' txtTimeoutAudio_TextChanged.
        If IsNumeric(txtTimeoutAudio.Text) = False Then
            txtTimeoutAudio.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        sPlayMode = ""
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' The register word is the play-mode byte followed by the 0-based section byte. Example:
        ' Direct with section 12 gives "01" & "0B" = "010B".
        strSection = Strings.Right("0" & Hex$(Val(txtSectionCFS.Text) - 1), 2)
        If cboPlayModeCFS.Text = "Stop" Then
            sPlayMode = "00" & strSection
        ElseIf cboPlayModeCFS.Text = "Direct" Then
            sPlayMode = "01" & strSection
        ElseIf cboPlayModeCFS.Text = "Cycle" Then
            sPlayMode = "02" & strSection
        End If

        Thread.Sleep(1)
        ' The reply must equal the four-character word written, and the 250 ms pause runs before
        ' the comparison.
        sReadVal = Modbus06H_RTU(0, 65, sPlayMode, True)
        Thread.Sleep(250)
        If sReadVal <> sPlayMode Then
            ClearForTimeoutAudio()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearchAudio)
            Exit Sub
        End If

        ' The timeout register holds tenths of a second. Example: "2.5" becomes 25, and the
        ' expected echo is "0019".
        iTemp = CType(txtTimeoutAudio.Text, Single) * 10
        sRegValue = CStr(iTemp)
        Thread.Sleep(10)

        strWriteValue = Strings.Right("000" & Hex$(sRegValue), 4)
        sReadVal = Modbus06H_RTU(0, 64, sRegValue, False)
        Thread.Sleep(750)
        If sReadVal <> strWriteValue Then
            ' g_strErrMessage can still read "OK" when the reply simply differed, and replacing it
            ' with g_strTimeout keeps the message from reporting success.
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearForTimeoutAudio()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearchAudio)
            Exit Sub
        End If

        Thread.Sleep(1)
        g_iSignalFrom = 2
        strSection = ""
        ' Reads register 64 back and shows the stored value in place of what was typed.
        strSection = Modbus03H_RTU(m_iStation, 64, 1, False)
        If g_strErrMessage = "OK" And strSection <> "" Then Thread.Sleep(Delay(m_iBaudRate))
        ' On a lost port this branch only removes the module nodes, without ClearForTimeoutAudio
        ' or SettingForTimeout_Main.
        If g_strErrMessage <> "OK" Or strSection = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(m_SelectedNode)
            Else
                ClearForTimeoutAudio()
                SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearchAudio)
            End If
            Exit Sub
        Else
            strSection = CInt("&H" & strSection)
            iHexValue = CInt(strSection)
            iHexValue = iHexValue \ 10
            txtTimeoutAudio.Text = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(strSection, 1)

            ' MsgBoxStyle.Information marks success, and the timeout box now holds the value the
            ' device stored.
            SettingForUpdateOK_Main(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearchAudio, True)
        End If
    End Sub

    ''' <summary>
    ''' Rereads register 66 into the POAO controls, in the same flow as cmdRestoreCFSAudio.
    ''' </summary>
    Private Sub cmdRestorePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePOAO.Click
        Dim bRet As Boolean
        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        bRet = ReadPOAP(True)
        SettingParams_Main(TimerSearchAudio)
        If bRet = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    ''' <summary>
    ''' Writes only the POAO play-mode word to register 66; this group has no timeout field.
    ''' </summary>
    Private Sub cmdUpdatePOAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePOAO.Click
        Dim sPlayMode As String
        Dim strSection As String
        Dim sReadVal As String

        If g_iCOMPort = 99 Then Exit Sub
        If CommandButtonPreHandle(TimerSearchAudio) = False Then Exit Sub
        If IsNumeric(txtSectionPOAO.Text) = False Then
            txtSectionPOAO.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        If Val(txtSectionPOAO.Text) < 1 Or Val(txtSectionPOAO.Text) > 50 Then
            txtSectionPOAO.Focus()
            MsgBox(LoadLangString("9034") & " 1 ~ 50" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            TimerSearchAudio.Enabled = True
            Exit Sub
        End If

        sPlayMode = ""
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        strSection = Strings.Right("0" & Hex$(Val(txtSectionPOAO.Text) - 1), 2)
        If cboPlayModePOAO.Text = "Stop" Then
            sPlayMode = "00" & strSection
        ElseIf cboPlayModePOAO.Text = "Direct" Then
            sPlayMode = "01" & strSection
        ElseIf cboPlayModePOAO.Text = "Cycle" Then
            sPlayMode = "02" & strSection
        End If

        Thread.Sleep(1)
        sReadVal = Modbus06H_RTU(0, 66, sPlayMode, True)
        Thread.Sleep(250)
        ' The lost-port test runs before the echo comparison, so a dropped port removes the nodes
        ' instead of reporting a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Exit Sub
        ElseIf sReadVal <> sPlayMode Then
            ClearForTimeoutAudio()
            SettingForTimeout_Main(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearchAudio)
            Exit Sub
        End If

        SettingForUpdateOK_Main(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearchAudio, True)
    End Sub

    ''' <summary>
    ''' Stops playback and saves the module's timeout before the audio settings dialog opens, then
    ''' puts the timeout back afterwards. Register 64 is read into strTimeout and set to 0, and
    ''' after the dialog closes it is written back from strTimeout.
    ''' </summary>
    Private Sub cmdAudioSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAudioSettings.Click
        Dim flgPlay As Boolean
        Dim iHexValue As Integer
        Dim sTemp As String
        Dim strTimeout As String
        Dim sReadVal As String

        ' Same literal check as ReadPOAP: a match leaves the handler before anything is sent.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.WaitCursor
            Thread.Sleep(1000)
            MsgBox(LoadLangString("9035") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        sTemp = ""
        strTimeout = ""

        Me.Cursor = Cursors.WaitCursor
        ' Both timers stay off for the whole dialog, so no polling uses the port during it.
        TimerDisplay.Enabled = False
        TimerSearchAudio.Enabled = False

        ' Stop frame: the station as two hex digits, function 06, register 0000, value 0000.
        sReadVal = Strings.Right("0" & Hex$(m_iStation), 2) & "0600000000"
        Thread.Sleep(350)
        If m_sProtocol = "RTU" Then
            ' The Stop reply in sTemp is overwritten by the next read without being checked.
            sTemp = modModbusRTU.ModbusSelf_RTU("Stop", sReadVal)
        ElseIf m_sProtocol = "ASCII" Then
            sTemp = modModbusASCII.ModbusSelf_ASCII("Stop", sReadVal)
        End If
        Thread.Sleep(350)

        If m_sProtocol = "RTU" Then
            sTemp = Modbus03H_RTU(m_iStation, 64, 1, False)
        ElseIf m_sProtocol = "ASCII" Then
            sTemp = Modbus03H_ASCII(m_iStation, 64, 1, False)
        End If
        ' If the timeout read fails, flgPlay stays False, register 64 is left alone, and the
        ' dialog still opens.
        If sTemp = "" Or g_strErrMessage <> "OK" Then
            Me.Cursor = Cursors.Default
            flgPlay = False
        Else
            flgPlay = True
            ' Example: "0019" becomes "25", so strTimeout is "2" & sep & "5".
            sTemp = CInt("&H" & sTemp)

            iHexValue = CInt(sTemp)
            iHexValue = iHexValue \ 10
            strTimeout = CStr(iHexValue) & g_sDecimalSeparator & Strings.Right(sTemp, 1)

            Thread.Sleep(1)
            ' Writes 0 to register 64 for the length of the dialog, and its reply is not checked.
            sTemp = Modbus06H_RTU(0, 64, "0", False)
            Thread.Sleep(350)
        End If
        ' frmAudioSettings keeps its file lists in this module's entry.
        g_iModInfoIndex = f_iModInfoIndex
        frmAudioSettings.f_sProtocol = m_sProtocol
        frmAudioSettings.f_iStation = m_iStation
        frmAudioSettings.ShowDialog()

        Thread.Sleep(1)
        ' Restores the timeout only if it was read before the dialog opened.
        If flgPlay = True Then sTemp = Modbus06H_RTU(0, 64, CSng(strTimeout) * 10, False)
        ' Wait(1200) runs on both paths before the cursor and the two timers are restored.
        Wait(1200)

        Me.Cursor = Cursors.Default
        TimerSearchAudio.Enabled = True
        TimerDisplay.Enabled = True
    End Sub

    ''' <summary>
    ''' Play goes through AudioOperation1, which sends Stop first and then the code with the
    ''' section.
    ''' </summary>
    Private Sub cmdPlaySec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlaySec.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        AudioOperation1("01", "Play")
    End Sub

    Private Sub cmdCycle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCycle.Click
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        AudioOperation1("02", "Cycle")
    End Sub

    ''' <summary>
    ''' Lets through the decimal separator, backspace and digits; the empty Then branch is what
    ''' passes the separator. The 1 to 50 range is checked only when a button runs.
    ''' </summary>
    Private Sub txtSectionCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSectionCFS.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtSectionPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSectionPOAO.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtTimeoutAudio_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutAudio.TextChanged
        ' 6553.5 is 65535 tenths, the largest value the four hex digits written to register 64 can
        ' hold ("FFFF").
        If Val(txtTimeoutAudio.Text) > 6553.5 Then txtTimeoutAudio.Text = "6553.5"
    End Sub

    Private Sub txtTimeoutAudio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutAudio.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub txtTimeoutAudio_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutAudio.Leave
        ' Val rewrites the text as a plain number, so "02.50" becomes "2.5" and an empty box
        ' becomes "0".
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub cboPlayModeCFS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModeCFS.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' Delete is undone on KeyUp, and KeyPress drops every typed character, so the text
            ' stays what is selected from the list.
            m_sPreCboText = cboPlayModeCFS.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboPlayModeCFS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModeCFS.KeyUp
        If m_flgPressDel = True Then cboPlayModeCFS.Text = m_sPreCboText
    End Sub

    Private Sub cboPlayModeCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPlayModeCFS.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same Delete restore and typing block as the CFS play-mode combo.
    ''' </summary>
    Private Sub cboPlayModePOAO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModePOAO.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboPlayModePOAO.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboPlayModePOAO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPlayModePOAO.KeyUp
        If m_flgPressDel = True Then cboPlayModePOAO.Text = m_sPreCboText
    End Sub

    Private Sub cboPlayModePOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPlayModePOAO.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Same filter as the CFS and POAO section boxes.
    ''' </summary>
    Private Sub txtSection_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSection.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
        ElseIf Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Stores the section per module so it stays with the selected tree node (read back when the
    ''' node is selected again).
    ''' </summary>
    Private Sub txtSection_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSection.TextChanged
        ' The slot is chosen by g_iModuleIndex and f_iModInfoIndex, so both must point at the
        ' current module whenever the box changes. This also runs for text set by code, such as
        ' the Val rewrite in AudioOperation1.
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(f_iModInfoIndex).sSection = txtSection.Text
    End Sub
#End Region

End Class
