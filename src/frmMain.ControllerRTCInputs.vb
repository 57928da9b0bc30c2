' Pushes the PC's current clock to the controller over Modbus and governs the year, month and day
' combo boxes and the hour, minute and second text boxes used to edit the controller's real-time
' clock. The edit handlers share m_flgControllerRTCTextChanged and m_i1188FocusOnWho. A drop-down,
' an arrow key or gaining focus sets m_i1188FocusOnWho to a nonzero code (1 to 6), and the
' TextChanged handlers act only while it is nonzero. A real edit enables the restore and update
' buttons and disables cmdDBController, and a sync reverses those three states. The combo boxes
' reject typed characters, and a Delete keystroke is undone on key up by restoring the text saved
' on key down.
Option Strict Off
Option Explicit On

Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmdControllerSyncRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControllerSyncRTC.Click
        ' A port number of 99 makes the click do nothing.
        If g_iCOMPort = 99 Then Exit Sub
        ' The sync proceeds only when CommandButtonPreHandle returns True for TimerSearch1188.
        If CommandButtonPreHandle(TimerSearch1188) = False Then Exit Sub

        ' Clears the pending-edit state, the reverse of what the edit handlers set, before the
        ' clock is overwritten from the PC.
        m_flgControllerRTCTextChanged = False
        cmdControllerRestoreRTC.Enabled = False
        cmdControllerUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        Dim strSend As String = ""
        Dim strReceive As String = ""
        Dim strTemp As String = ""
        Dim strValue As String = ""
        ' From here on, runtime errors do not throw. The buffer discards below are checked
        ' afterwards through Err.Number, and later errors in this method are also passed over
        ' silently.
        On Error Resume Next

        ' Only a serial link has its buffers discarded, so bytes left from an earlier exchange are
        ' not read as part of this reply.
        If g_isEthernetConnected = False Then
            If g_isEthernetConnected = False Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        ' Any error from the discards is treated as a lost COM port: the disconnect message is
        ' built and ComIsDisconnected is called.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' These four module types take six registers starting at 301, each written as four hex
        ' digits: year, month, day, hour, minute, second. For example, 2024-03-07 14:05:09 gives
        ' 07E8 0003 0007 000E 0005 0009, joined as a 24-character string.
        If m_sModuleType = "1188" Or m_sModuleType = "1189" Or m_sModuleType = "2188" Or m_sModuleType = "2189" Then

            strTemp = Year(Now)
            ' Prefixing "000" and keeping the right four characters zero-pads the hex value to
            ' four digits, e.g. 2024 → "7E8" → "0007E8" → "07E8".
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Month(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = DateAndTime.Day(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Hour(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Minute(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Second(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            System.Threading.Thread.Sleep(1)
            ' If m_sProtocol is neither "RTU" nor "ASCII", no request is sent and strReceive stays
            ' empty, which leads to the timeout branch below.
            If m_sProtocol = "RTU" Then
                strReceive = ModbusDCH_RTU(m_iStation, 301, 6, strValue)
            ElseIf m_sProtocol = "ASCII" Then
                strReceive = ModbusDCH_ASCII(m_iStation, 301, 6, strValue)
            End If

        ElseIf m_sModuleType = "5188" Or m_sModuleType = "5189" Or m_sModuleType = "5190" Or m_sModuleType = "5191" Or m_sModuleType = "5288" Or m_sModuleType = "5289" Or m_sModuleType = "5290" Or m_sModuleType = "5388" Or m_sModuleType = "5389" Or m_sModuleType = "5390" Or m_sModuleType = "6188" Or m_sModuleType = "6189" Then

            ' These module types take seven registers at 301, with the day of week first.
            ' DayOfWeek runs from 0 for Sunday to 6 for Saturday, so a Thursday sends "0004" ahead
            ' of the same six fields as above.
            strTemp = Now.DayOfWeek
            strValue = Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Year(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Month(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = DateAndTime.Day(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Hour(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Minute(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            strTemp = Second(Now)
            strValue = strValue & Strings.Right("000" & Hex(strTemp), 4)
            System.Threading.Thread.Sleep(1)
            If m_sProtocol = "RTU" Then
                strReceive = ModbusDCH5188_RTU(m_iStation, 301, 7, strValue)
            ElseIf m_sProtocol = "ASCII" Then
                strReceive = ModbusDCH5188_ASCII(m_iStation, 301, 7, strValue)
            End If

        End If

        ' The disconnect message is tested before the generic reply check, so a lost port removes
        ' the module's tree node and is reported as a disconnect rather than as a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(m_SelectedNode)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' An empty reply or any message other than "OK" is handled as a timeout.
        If strReceive = "" Or g_strErrMessage <> "OK" Then
            Clear1188ForTimeout()
            SettingForTimeout_Main(g_strTimeout, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch1188)
            Exit Sub 'reply error!
        End If

        ' Pauses for the number of milliseconds Delay returns for the current baud rate before
        ' reporting success.
        System.Threading.Thread.Sleep(Delay(m_iBaudRate))

        SettingForUpdateOK_Main(g_strUpdateSuccess & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, TimerSearch1188, True)
        Exit Sub


    End Sub

    ''' <summary>
    ''' Responds only while a drop-down or arrow key has armed m_i1188FocusOnWho, so text assigned
    ''' from code, such as the restore in KeyUp, does not count as an edit. The text is compared
    ''' with the value captured when the drop-down opened, and the handler disarms again so only one
    ''' change is taken per arming.
    ''' </summary>
    Private Sub cboControllerRTCYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControllerRTCYear.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        If m_sControllerRTCYear = cboControllerRTCYear.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdControllerRestoreRTC.Enabled = True
            cmdControllerUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If

        m_i1188FocusOnWho = 0

    End Sub

    ''' <summary>
    ''' Records the text showing when the list opens as the baseline, so choosing the same item
    ''' again is not treated as an edit.
    ''' </summary>
    Private Sub cboControllerRTCYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCYear.DropDown
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 1

        m_sControllerRTCYear = cboControllerRTCYear.Text

    End Sub

    ''' <summary>
    ''' Closing the list clears only the edit flag. The button states set by TextChanged stay as
    ''' they are.
    ''' </summary>
    Private Sub cboControllerRTCYear_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCYear.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    ''' <summary>
    ''' Delete saves the current text so KeyUp can put it back. Up and Down arm TextChanged, except
    ''' Up on "2000" and Down on "2050", where the handler exits without arming and no edit is
    ''' recorded.
    ''' </summary>
    Private Sub cboControllerRTCYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCYear.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextYear = cboControllerRTCYear.Text
            m_flgPressDelYear = True
        Else
            m_flgPressDelYear = False
        End If

        If (e.KeyCode <> Keys.Up) And (e.KeyCode <> Keys.Down) Then Exit Sub
        If (cboControllerRTCYear.Text = "2000") And (e.KeyCode = Keys.Up) Then Exit Sub
        If (cboControllerRTCYear.Text = "2050") And (e.KeyCode = Keys.Down) Then Exit Sub

        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 1
    End Sub

    Private Sub cboControllerRTCYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCYear.KeyUp
        'if KeyCode is Del, then return the previous text in the Text Box
        If m_flgPressDelYear Then
            cboControllerRTCYear.Text = m_sPreCboTextYear
        End If

    End Sub

    ''' <summary>
    ''' Discards every typed character, so the year can change only through the list or the arrow
    ''' keys.
    ''' </summary>
    Private Sub cboControllerRTCYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboControllerRTCYear.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Works the same way as the year handler, with the month's baseline captured on drop-down.
    ''' </summary>
    Private Sub cboControllerRTCMonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControllerRTCMonth.TextChanged

        If m_i1188FocusOnWho = 0 Then Exit Sub

        If m_sControllerRTCMonth = cboControllerRTCMonth.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdControllerRestoreRTC.Enabled = True
            cmdControllerUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If

        m_i1188FocusOnWho = 0

    End Sub


    ''' <summary>
    ''' Focus code 2 marks the month box, and its current text becomes the comparison baseline.
    ''' </summary>
    Private Sub cboControllerRTCMonth_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCMonth.DropDown

        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 2

        m_sControllerRTCMonth = cboControllerRTCMonth.Text

    End Sub

    Private Sub cboControllerRTCMonth_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCMonth.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    ''' <summary>
    ''' The same Delete save and arrow arming as for the year, with the ends at "1" for Up and "31"
    ''' for Down.
    ''' </summary>
    Private Sub cboControllerRTCMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCMonth.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextMonth = cboControllerRTCMonth.Text
            m_flgPressDelMonth = True
        Else
            m_flgPressDelMonth = False
        End If

        If (e.KeyCode <> Keys.Up) And (e.KeyCode <> Keys.Down) Then Exit Sub
        If (cboControllerRTCMonth.Text = "1") And (e.KeyCode = Keys.Up) Then Exit Sub
        If (cboControllerRTCMonth.Text = "31") And (e.KeyCode = Keys.Down) Then Exit Sub

        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 2
    End Sub

    Private Sub cboControllerRTCMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCMonth.KeyUp
        'if KeyCode is Del, then return the previous text in the Text Box
        If m_flgPressDelMonth Then
            cboControllerRTCMonth.Text = m_sPreCboTextMonth
        End If
    End Sub

    ''' <summary>
    ''' Blocks typed characters, as for the year.
    ''' </summary>
    Private Sub cboControllerRTCMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboControllerRTCMonth.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' The same edit detection as for year and month, against the day baseline.
    ''' </summary>
    Private Sub cboControllerRTCDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboControllerRTCDay.TextChanged

        If m_i1188FocusOnWho = 0 Then Exit Sub

        If m_sControllerRTCDay = cboControllerRTCDay.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdControllerRestoreRTC.Enabled = True
            cmdControllerUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If

        m_i1188FocusOnWho = 0

    End Sub


    ''' <summary>
    ''' Focus code 3 marks the day box, and its current text becomes the baseline.
    ''' </summary>
    Private Sub cboControllerRTCDay_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCDay.DropDown

        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 3

        m_sControllerRTCDay = cboControllerRTCDay.Text

    End Sub

    Private Sub cboControllerRTCDay_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboControllerRTCDay.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    ''' <summary>
    ''' The same Delete save and arrow arming, bounded at "1" and "31". Arming here sets code 2, and
    ''' TextChanged only tests for a nonzero value.
    ''' </summary>
    Private Sub cboControllerRTCDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCDay.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextDay = cboControllerRTCDay.Text
            m_flgPressDelDay = True
        Else
            m_flgPressDelDay = False
        End If

        If (e.KeyCode <> Keys.Up) And (e.KeyCode <> Keys.Down) Then Exit Sub
        If (cboControllerRTCDay.Text = "1") And (e.KeyCode = Keys.Up) Then Exit Sub
        If (cboControllerRTCDay.Text = "31") And (e.KeyCode = Keys.Down) Then Exit Sub

        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 2
    End Sub

    Private Sub cboControllerRTCDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboControllerRTCDay.KeyUp
        'if KeyCode is Del, then return the previous text in the Text Box
        If m_flgPressDelDay Then
            cboControllerRTCDay.Text = m_sPreCboTextDay
        End If
    End Sub

    Private Sub cboControllerRTCDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboControllerRTCDay.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' While the box has focus, any value above 23 is cut to "23". Typing "7" then "8" gives "78",
    ''' which becomes "23". Val of empty text is 0, so clearing the box is allowed.
    ''' </summary>
    Private Sub txtControllerRTCHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtControllerRTCHour.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        If Val(txtControllerRTCHour.Text) > 23 Then
            txtControllerRTCHour.Text = "23"
        End If

    End Sub

    Private Sub txtControllerRTCHour_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCHour.GotFocus

        m_i1188FocusOnWho = 4

    End Sub

    ''' <summary>
    ''' On leaving, one digit is padded to two ("5" → "05") and empty text becomes "00". The box is
    ''' then disarmed.
    ''' </summary>
    Private Sub txtControllerRTCHour_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCHour.Leave

        If Len(txtControllerRTCHour.Text) = 1 Then
            txtControllerRTCHour.Text = "0" & txtControllerRTCHour.Text
        End If

        If Len(txtControllerRTCHour.Text) = 0 Then
            txtControllerRTCHour.Text = "00"
        End If

        m_i1188FocusOnWho = 0
    End Sub


    ''' <summary>
    ''' Only backspace (code 8) and the digits 0–9 (codes 48–57) get through. An accepted key marks
    ''' the clock as edited and switches the buttons, since this text box's TextChanged does not do
    ''' so.
    ''' </summary>
    Private Sub txtControllerRTCHour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtControllerRTCHour.KeyPress

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
                Exit Sub
            End If
        End If

        m_flgControllerRTCTextChanged = True
        cmdControllerRestoreRTC.Enabled = True
        cmdControllerUpdateRTC.Enabled = True
        cmdDBController.Enabled = False

    End Sub

    ''' <summary>
    ''' Caps minutes at 59 while focused, in the same way the hour is capped at 23.
    ''' </summary>
    Private Sub txtControllerRTCMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtControllerRTCMin.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        If Val(txtControllerRTCMin.Text) > 59 Then
            txtControllerRTCMin.Text = "59"
        End If
    End Sub

    Private Sub txtControllerRTCMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCMin.GotFocus
        m_i1188FocusOnWho = 5
    End Sub

    ''' <summary>
    ''' Pads to two digits on leaving and disarms, as for the hour.
    ''' </summary>
    Private Sub txtControllerRTCMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCMin.Leave
        If Len(txtControllerRTCMin.Text) = 1 Then
            txtControllerRTCMin.Text = "0" & txtControllerRTCMin.Text
        End If

        If Len(txtControllerRTCMin.Text) = 0 Then
            txtControllerRTCMin.Text = "00"
        End If

        m_i1188FocusOnWho = 0
    End Sub


    ''' <summary>
    ''' The same digit and backspace filter and edit marking as for the hour.
    ''' </summary>
    Private Sub txtControllerRTCMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtControllerRTCMin.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
                Exit Sub
            End If
        End If

        m_flgControllerRTCTextChanged = True
        cmdControllerRestoreRTC.Enabled = True
        cmdControllerUpdateRTC.Enabled = True
        cmdDBController.Enabled = False

    End Sub


    ''' <summary>
    ''' Caps seconds at 59 while focused.
    ''' </summary>
    Private Sub txtControllerRTCSec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtControllerRTCSec.TextChanged
        If m_i1188FocusOnWho = 0 Then Exit Sub

        If Val(txtControllerRTCSec.Text) > 59 Then
            txtControllerRTCSec.Text = "59"
        End If
    End Sub

    Private Sub txtControllerRTCSec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCSec.GotFocus
        m_i1188FocusOnWho = 6
    End Sub

    ''' <summary>
    ''' Pads to two digits on leaving, e.g. "" → "00", and disarms.
    ''' </summary>
    Private Sub txtControllerRTCSec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtControllerRTCSec.Leave
        If Len(txtControllerRTCSec.Text) = 1 Then
            txtControllerRTCSec.Text = "0" & txtControllerRTCSec.Text
        End If

        If Len(txtControllerRTCSec.Text) = 0 Then
            txtControllerRTCSec.Text = "00"
        End If

        m_i1188FocusOnWho = 0
    End Sub


    ''' <summary>
    ''' The same digit and backspace filter and edit marking as for hour and minute.
    ''' </summary>
    Private Sub txtControllerRTCSec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtControllerRTCSec.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
                Exit Sub
            End If
        End If

        m_flgControllerRTCTextChanged = True
        cmdControllerRestoreRTC.Enabled = True
        cmdControllerUpdateRTC.Enabled = True
        cmdDBController.Enabled = False

    End Sub

End Class
