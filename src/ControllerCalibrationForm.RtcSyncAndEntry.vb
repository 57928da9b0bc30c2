' Lets the user push the PC clock into a controller's real-time clock and edit the clock fields on
' the form. The sync handler encodes the current date and time as four-digit hex fields. It sends
' them through a Modbus TCP, RTU or ASCII routine chosen by module type and connection settings,
' then reports success, timeout or disconnection. The year, month and day combos and the hour,
' minute and second text boxes share m_i1188FocusOnWho as an arm-and-disarm marker: a dropdown,
' arrow key or focus arms it, TextChanged acts only while it is non-zero, and TextChanged or Leave
' sets it back to 0. A real edit enables the restore and update buttons and disables
' cmdDBController, and a sync reverses that.
Option Strict Off
Option Explicit On

Partial Public Class ControllerCalibrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the host clock to the selected controller, but only after CommandButtonPreHandle
    ''' accepts TimerSearch1188. It first drops any pending manual RTC edit from the button state,
    ''' so restore and update stay off and cmdDBController takes focus whatever the outcome.
    ''' </summary>
    Private Sub cmdControllerSyncRTC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSyncRTC.Click
        ' The sync does nothing while g_sGartatiaKey holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If CommandButtonPreHandle(TimerSearch1188) = False Then Exit Sub

        m_flgControllerRTCTextChanged = False
        cmdRestoreRTC.Enabled = False
        cmdUpdateRTC.Enabled = False
        cmdDBController.Enabled = True
        cmdDBController.Focus()

        Dim sResult As String = "", sRecData As String = ""
        Dim sValue As String = ""
        Dim sMessage As String = ""
        ' Resume Next stays in force for the rest of the method. A failed buffer discard is caught
        ' only by the Err.Number test below, and errors raised after that test do not cause an
        ' exit.
        On Error Resume Next
        If g_isEthernetConnected = True Then
        Else
            If g_isEthernetConnected = False Then
                ' Only the serial path clears stale bytes before the request; an Ethernet link
                ' skips this.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
            End If
        End If

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' This family takes six fields: year, month, day, hour, minute, second. Each is passed
        ' through Hex, prefixed with "000" and cut to four digits. A year of 2024 gives 7E8, then
        ' 0007E8, and Right keeps 07E8; month 3 becomes 0003, so the message is 24 characters.
        ' sValue is a String, so under Option Strict Off each number becomes text here and a
        ' number again inside Hex.
        If g_sModuleType = "1188" Or g_sModuleType = "1189" Or g_sModuleType = "2188" Or g_sModuleType = "2189" Then
            sValue = Year(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Month(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = DateAndTime.Day(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Hour(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Minute(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Second(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            If _useTcp = True Then
                ' The 6 matches the six four-digit fields. _useTcp wins over g_sProtocol, and a
                ' protocol other than RTU or ASCII sends nothing and leaves sResult empty.
                sResult = ModbusDCH_TCP(g_iStation, 301, 6, sMessage)
            Else
                If g_sProtocol = "RTU" Then
                    sResult = ModbusDCH_RTU(g_iStation, 301, 6, sMessage)
                ElseIf g_sProtocol = "ASCII" Then
                    sResult = ModbusDCH_ASCII(g_iStation, 301, 6, sMessage)
                End If
            End If
        ElseIf g_sModuleType = "5188" Or g_sModuleType = "5189" Or g_sModuleType = "5190" Or g_sModuleType = "5191" Or g_sModuleType = "5288" Or g_sModuleType = "5289" Or g_sModuleType = "5290" Or _
                g_sModuleType = "5388" Or g_sModuleType = "5389" Or g_sModuleType = "5390" Or g_sModuleType = "6188" Or g_sModuleType = "6189" Then
            ' This family puts the weekday first, taken from DayOfWeek where Sunday is 0. The
            ' message therefore has seven fields and 28 characters, and the count sent is 7.
            sValue = Now.DayOfWeek
            sMessage = Strings.Right("000" & Hex(sValue), 4)
            sValue = Year(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Month(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = DateAndTime.Day(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Hour(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Minute(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            sValue = Second(Now)
            sMessage = sMessage + Strings.Right("000" & Hex(sValue), 4)
            If _useTcp = True Then
                sResult = ModbusDCH5188_TCP(g_iStation, 301, 7, sMessage)
            Else
                If g_sProtocol = "RTU" Then
                    sResult = ModbusDCH5188_RTU(g_iStation, 301, 7, sMessage)
                ElseIf g_sProtocol = "ASCII" Then
                    sResult = ModbusDCH5188_ASCII(g_iStation, 301, 7, sMessage)
                End If
            End If
        End If

        ' A disconnection reported through g_strErrMessage removes the selected module node and
        ' shows the message instead of taking the timeout path.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Exit Sub
        End If

        ' Success needs both a non-empty reply and g_strErrMessage equal to "OK". A module type in
        ' neither list also lands in the timeout branch, because sResult stays empty.
        If sResult <> "" And g_strErrMessage = "OK" Then
        Else
            Clear1188ForTimeout("Disconnected")
            SettingForTimeout(g_strTimeout, MsgBoxStyle.Exclamation, TimerSearch1188, True)
            Exit Sub
        End If
        SettingForUpdateOK(g_strUpdateSuccess + Space(6), MsgBoxStyle.Information, TimerSearch1188, True)

    End Sub


    ''' <summary>
    ''' Acts only while a dropdown or arrow key has armed tracking. It compares the year with the
    ''' snapshot taken when the list opened and, if they differ, enables restore and update and
    ''' locks cmdDBController. It then disarms, so later text set by code is ignored.
    ''' </summary>
    Private Sub cboControllerRTCYear_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If

        If m_sControllerRTCYear = cboYear.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0

    End Sub

    ''' <summary>
    ''' Arms tracking with field id 1 and snapshots the current year for TextChanged to compare
    ''' against.
    ''' </summary>
    Private Sub cboControllerRTCYear_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.DropDown
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 1
        m_sControllerRTCYear = cboYear.Text
    End Sub

    Private Sub cboControllerRTCYear_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboYear.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    ''' <summary>
    ''' Delete saves the current year so KeyUp can put it back, which keeps the combo from being
    ''' cleared. Only Up and Down arm tracking, and they do not refresh the snapshot, so the
    ''' comparison uses the text from the last dropdown.
    ''' </summary>
    Private Sub cboControllerRTCYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYear.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextYear = cboYear.Text
            m_flgPressDelYear = True
        Else
            m_flgPressDelYear = False


            If e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            ' At 2010 with Up, and at 2036 with Down, tracking stays unarmed, as the text is
            ' not expected to move.
            If cboYear.Text = "2010" And e.KeyCode = Keys.Up Then
                Exit Sub
            End If

            If cboYear.Text = "2036" And e.KeyCode = Keys.Down Then
                Exit Sub
            End If
            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 1
        End If
    End Sub

    Private Sub cboControllerRTCYear_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboYear.KeyUp
        If m_flgPressDelYear = True Then
            ' Restores the text saved on Delete, undoing whatever the key removed.
            cboYear.Text = m_sPreCboTextYear
        End If
    End Sub

    ''' <summary>
    ''' Replaces every typed character with Chr(0), so the year can change only through the list or
    ''' the arrow keys.
    ''' </summary>
    Private Sub cboControllerRTCYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboYear.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same armed comparison as the year combo, made against the month snapshot taken by the
    ''' dropdown.
    ''' </summary>
    Private Sub cboControllerRTCMonth_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If

        If m_sControllerRTCMonth = cboMonth.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0

    End Sub

    Private Sub cboControllerRTCMonth_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.DropDown
        m_flgControllerRTCTextChanged = True
        ' Field id 2 marks the month combo as the armed field.
        m_i1188FocusOnWho = 2
        m_sControllerRTCMonth = cboMonth.Text
    End Sub

    Private Sub cboControllerRTCMonth_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMonth.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    Private Sub cboControllerRTCMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonth.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextMonth = cboMonth.Text
            m_flgPressDelMonth = True
        Else
            m_flgPressDelMonth = False


            If e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            ' Up at 1 and Down at 12 leave tracking unarmed, because the selection cannot move
            ' past the ends of the list.
            If cboMonth.Text = "1" And e.KeyCode = Keys.Up Then
                Exit Sub
            End If

            If cboMonth.Text = "12" And e.KeyCode = Keys.Down Then
                Exit Sub
            End If
            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 2
        End If
    End Sub

    Private Sub cboControllerRTCMonth_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboMonth.KeyUp
        If m_flgPressDelMonth = True Then
            cboMonth.Text = m_sPreCboTextMonth
        End If
    End Sub

    Private Sub cboControllerRTCMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMonth.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Same armed comparison against the day snapshot, with the same button changes on a real
    ''' difference.
    ''' </summary>
    Private Sub cboControllerRTCDay_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDay.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If

        If m_sControllerRTCDay = cboDay.Text Then
            m_flgControllerRTCTextChanged = False
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
        m_i1188FocusOnWho = 0

    End Sub

    Private Sub cboControllerRTCDay_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDay.DropDown
        m_flgControllerRTCTextChanged = True
        m_i1188FocusOnWho = 3
        m_sControllerRTCDay = cboDay.Text
    End Sub

    Private Sub cboControllerRTCDay_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDay.DropDownClosed
        m_flgControllerRTCTextChanged = False
    End Sub

    Private Sub cboControllerRTCDay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDay.KeyDown
        If e.KeyCode = Keys.Delete Then
            m_sPreCboTextDay = cboDay.Text
            m_flgPressDelDay = True
        Else
            m_flgPressDelDay = False


            If e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                Exit Sub
            End If
            ' Day bounds are 1 and 31; an arrow key inside them arms tracking so the next
            ' TextChanged is compared.
            If cboDay.Text = "1" And e.KeyCode = Keys.Up Then
                Exit Sub
            End If

            If cboDay.Text = "31" And e.KeyCode = Keys.Down Then
                Exit Sub
            End If
            m_flgControllerRTCTextChanged = True
            m_i1188FocusOnWho = 2
        End If
    End Sub

    Private Sub cboControllerRTCDay_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDay.KeyUp
        If m_flgPressDelDay = True Then
            cboDay.Text = m_sPreCboTextDay
        End If
    End Sub

    Private Sub cboControllerRTCDay_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDay.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' While armed, a value over 23 is clamped: typing 2 then 9 gives 29, Val is 29, and the text
    ''' becomes 23. Setting it raises TextChanged again, which stops there because 23 is not over
    ''' 23. Val of an empty box is 0, so clearing the box is allowed.
    ''' </summary>
    Private Sub txtControllerRTCHour_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHour.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If
        If Val(txtHour.Text) > 23 Then
            txtHour.Text = "23"
        End If
    End Sub

    Private Sub txtControllerRTCHour_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHour.GotFocus
        ' Arming with id 4 lets the clamp run for user typing, not for text set while the marker
        ' is 0.
        m_i1188FocusOnWho = 4
    End Sub

    ''' <summary>
    ''' Pads to two digits, so 7 becomes 07 and empty becomes 00, before disarming. The padded text
    ''' still passes through the clamp but never exceeds it.
    ''' </summary>
    Private Sub txtControllerRTCHour_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHour.Leave
        If Len(txtHour.Text) = 1 Then
            txtHour.Text = "0" & txtHour.Text
        End If
        If Len(txtHour.Text) = 0 Then
            txtHour.Text = "00"
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCHour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHour.KeyPress
        ' Accepts only backspace (8) and the digits 0-9 (48-57). Any accepted key marks the clock
        ' as edited, even when the value ends up unchanged, as with backspace on an empty box.
        If Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
    End Sub

    Private Sub txtControllerRTCMin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMin.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If

        ' Minutes clamp to 59, so typing 7 then 5 leaves 59 rather than 75.
        If Val(txtMin.Text) > 59 Then
            txtMin.Text = "59"
        End If
    End Sub

    Private Sub txtControllerRTCMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.GotFocus
        ' Id 5 arms the minute box for the clamp above.
        m_i1188FocusOnWho = 5
    End Sub

    ''' <summary>
    ''' Same two-digit padding as the hour box: 5 becomes 05 and empty becomes 00.
    ''' </summary>
    Private Sub txtControllerRTCMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMin.Leave
        If Len(txtMin.Text) = 1 Then
            txtMin.Text = "0" & txtMin.Text
        End If

        If Len(txtMin.Text) = 0 Then
            txtMin.Text = "00"
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCMin_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMin.KeyPress
        ' Same digit-and-backspace filter as the hour box, with the same button changes on an
        ' accepted key.
        If Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
    End Sub

    Private Sub txtControllerRTCSec_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSec.TextChanged
        If m_i1188FocusOnWho = 0 Then
            Exit Sub
        End If
        ' Seconds follow the minute rules: armed by id 6, clamped to 59, and padded on Leave.
        If Val(txtSec.Text) > 59 Then
            txtSec.Text = "59"
        End If
    End Sub

    Private Sub txtControllerRTCSec_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec.GotFocus
        m_i1188FocusOnWho = 6
    End Sub

    Private Sub txtControllerRTCSec_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSec.Leave
        ' Padding runs before the marker is cleared, so TextChanged still sees the padded text but
        ' leaves it as it is.
        If Len(txtSec.Text) = 1 Then
            txtSec.Text = "0" & txtSec.Text
        End If
        If Len(txtSec.Text) = 0 Then
            txtSec.Text = "00"
        End If
        m_i1188FocusOnWho = 0
    End Sub

    Private Sub txtControllerRTCSec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSec.KeyPress
        ' A rejected key changes neither the text nor the button state.
        If Asc(e.KeyChar) <> 8 And (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
            e.KeyChar = Chr(0)
        Else
            m_flgControllerRTCTextChanged = True
            cmdRestoreRTC.Enabled = True
            cmdUpdateRTC.Enabled = True
            cmdDBController.Enabled = False
        End If
    End Sub

End Class
