''' <summary>
''' Edits one schedule entry in one of two modes: a Timer with an on time and an off time, or a
''' Cycle with a from/to window plus on and off durations. Load copies twelve time strings and the
''' edit mode from shared fields of frmWTimer into the boxes and enables the group for that mode,
''' then SetLayout places and styles every control. Each time box accepts only digits and backspace,
''' clamps its value as it changes, and pads a single digit to two digits when focus leaves. On OK
''' the boxes of the checked mode are validated and written back to frmWTimer, and the setting's
''' from/to span is tested against the other filled rows of the chosen grid. f_flgCancel is left
''' False after a successful OK and True after Cancel or Esc.
''' </summary>
Public Class frmSettingBasic
    ''' <summary>
    ''' Tab page name that cmdOK_Click reads to choose the grid and selected-row index. Any value
    ''' other than "TabPage1" or "TabPage2" leaves GridBasic1 and index 0.
    ''' </summary>
    Public f_sPageName As String
    ''' <summary>
    ''' Current mode: "New", "Timer" or "Cycle". Load and the two radio handlers write it, and the
    ''' Shown handler reads it to pick the box that gets focus.
    ''' </summary>
    Private m_sAction As String

    Private Sub frmSettingBasic_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires once per show, so a warning box that closes does not move the focus here again.
        ' Focus goes to the first box of the current mode. If f_sEditAction held none of the three
        ' values, m_sAction stays unset and no box is focused.
        If m_sAction = "New" Or m_sAction = "Timer" Then
            txtHourOn.Focus()
        ElseIf m_sAction = "Cycle" Then
            txtHourFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Esc works the same way as Cancel: it sets f_flgCancel to True and closes the form, but
    ''' unlike cmdCancel_Click it does not call Dispose.
    ''' </summary>
    Private Sub frmSettingBasic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then 'Press ESC
            frmWTimer.f_flgCancel = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Assigning Text here raises each box's TextChanged handler, so a stored value above its limit
    ''' is clamped and announced with a message box while the form loads.
    ''' </summary>
    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtHourOn.Text = frmWTimer.f_sHourOn
        txtMinOn.Text = frmWTimer.f_sMinOn
        txtHourOff.Text = frmWTimer.f_sHourOff
        txtMinOff.Text = frmWTimer.f_sMinOff

        txtHourFrom.Text = frmWTimer.f_sHourStart
        txtMinFrom.Text = frmWTimer.f_sMinStart
        txtHourTo.Text = frmWTimer.f_sHourStop
        txtMinTo.Text = frmWTimer.f_sMinStop

        txtDurationHourOn.Text = frmWTimer.f_sDurationHourOn
        txtDurationMinOn.Text = frmWTimer.f_sDurationMinOn
        txtDurationHourOff.Text = frmWTimer.f_sDurationHourOff
        txtDurationMinOff.Text = frmWTimer.f_sDurationMinOff

        ' "New" opens the form in Timer mode but keeps m_sAction as "New". If f_sEditAction holds
        ' none of the three values, the radio buttons and groups keep their designer state.
        If frmWTimer.f_sEditAction = "New" Then
            optTimer.Checked = True
            grpTimer.Enabled = True
            grpCycle.Enabled = False
            ' Setting optTimer.Checked can raise optTimer_CheckedChanged, which writes "Timer"
            ' into m_sAction. Assigning the value after that call keeps "New".
            m_sAction = "New"
        ElseIf frmWTimer.f_sEditAction = "Timer" Then
            optTimer.Checked = True
            grpTimer.Enabled = True
            grpCycle.Enabled = False
            m_sAction = "Timer"
        ElseIf frmWTimer.f_sEditAction = "Cycle" Then
            optCycle.Checked = True
            grpTimer.Enabled = False
            grpCycle.Enabled = True
            m_sAction = "Cycle"
        End If

        ' Layout runs after the mode is set. It changes only sizes, fonts and captions, not
        ' Enabled or Checked.
        SetLayout()
    End Sub

    ''' <summary>
    ''' Applies fixed pixel sizes and positions and the shared g_fFontA9 font to every control.
    ''' Child coordinates are relative to their group box, so moving a group moves its labels and
    ''' boxes with it.
    ''' </summary>
    Private Sub SetLayout()
        Me.Height = 226
        Me.Width = 529

        ' The mode radio buttons sit top left. grpTimer sits below them, grpCycle to their right
        ' at x 208, and the buttons in a column at x 430.
        grpType.SetBounds(26, 14, 166, 59)
        grpType.Font = g_fFontA9

        optTimer.SetBounds(20, 24, 57, 19)
        optTimer.Font = g_fFontA9

        optCycle.SetBounds(93, 24, 55, 19)
        optCycle.Font = g_fFontA9

        grpTimer.SetBounds(26, 82, 166, 99)
        grpTimer.Font = g_fFontA9

        Label4.SetBounds(33, 29, 23, 15)
        Label4.Font = g_fFontA9

        txtHourOn.SetBounds(60, 26, 24, 21)
        txtHourOn.Font = g_fFontA9

        Label2.SetBounds(86, 29, 10, 15)
        Label2.Font = g_fFontA9

        txtMinOn.SetBounds(98, 26, 24, 21)
        txtMinOn.Font = g_fFontA9

        Label3.SetBounds(34, 63, 22, 15)
        Label3.Font = g_fFontA9

        txtHourOff.SetBounds(60, 60, 24, 21)
        txtHourOff.Font = g_fFontA9

        Label7.SetBounds(86, 63, 10, 15)
        Label7.Font = g_fFontA9

        txtMinOff.SetBounds(98, 60, 24, 21)
        txtMinOff.Font = g_fFontA9

        ' grpCycle is 167 high, which fits four rows of boxes spaced about 33 apart, from y 25 to
        ' y 124.
        grpCycle.SetBounds(208, 14, 197, 167)
        grpCycle.Font = g_fFontA9

        Label6.SetBounds(70, 28, 32, 15)
        Label6.Font = g_fFontA9

        txtHourFrom.SetBounds(106, 25, 24, 21)
        txtHourFrom.Font = g_fFontA9

        Label8.SetBounds(132, 28, 10, 15)
        Label8.Font = g_fFontA9

        txtMinFrom.SetBounds(144, 25, 24, 21)
        txtMinFrom.Font = g_fFontA9

        Label1.SetBounds(70, 61, 32, 15)
        Label1.Font = g_fFontA9

        txtHourTo.SetBounds(106, 58, 24, 21)
        txtHourTo.Font = g_fFontA9

        Label5.SetBounds(132, 61, 10, 15)
        Label5.Font = g_fFontA9

        txtMinTo.SetBounds(144, 58, 24, 21)
        txtMinTo.Font = g_fFontA9

        Label9.SetBounds(21, 94, 81, 15)
        Label9.Font = g_fFontA9

        txtDurationHourOn.SetBounds(106, 91, 24, 21)
        txtDurationHourOn.Font = g_fFontA9

        Label12.SetBounds(132, 94, 10, 15)
        Label12.Font = g_fFontA9

        txtDurationMinOn.SetBounds(144, 91, 24, 21)
        txtDurationMinOn.Font = g_fFontA9

        Label10.SetBounds(22, 127, 80, 15)
        Label10.Font = g_fFontA9

        txtDurationHourOff.SetBounds(106, 124, 24, 21)
        txtDurationHourOff.Font = g_fFontA9

        Label11.SetBounds(132, 127, 10, 15)
        Label11.Font = g_fFontA9

        txtDurationMinOff.SetBounds(144, 124, 24, 21)
        txtDurationMinOff.Font = g_fFontA9

        ' The button captions come from the shared strings g_strCmdOK and g_strCmdCancel, not from
        ' the designer.
        cmdOK.SetBounds(430, 23, 68, 32)
        cmdOK.Font = g_fFontA9
        cmdOK.Text = g_strCmdOK

        cmdCancel.SetBounds(430, 76, 68, 32)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel
    End Sub

    ''' <summary>
    ''' Reacts to any change of the radio button, whether it becomes checked or unchecked. It tests
    ''' only Enabled before switching to Timer mode, enabling grpTimer, disabling grpCycle and
    ''' moving focus to the on-hour box.
    ''' </summary>
    Private Sub optTimer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTimer.CheckedChanged
        If optTimer.Enabled = True Then
            grpTimer.Enabled = True
            grpCycle.Enabled = False
            m_sAction = "Timer"
            txtHourOn.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of optTimer_CheckedChanged for Cycle mode. It enables grpCycle, sets m_sAction to
    ''' "Cycle" and focuses the from-hour box.
    ''' </summary>
    Private Sub optCycle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCycle.CheckedChanged
        If optCycle.Enabled = True Then
            grpTimer.Enabled = False
            grpCycle.Enabled = True
            m_sAction = "Cycle"
            txtHourFrom.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clamps hours to 23 as the text changes. Typing "2" and then "5" gives "25", which becomes
    ''' "23" with a message. Writing "23" raises TextChanged again, but 23 is not above 23, so the
    ''' handler does not repeat. An empty box counts as 0 under Val.
    ''' </summary>
    Private Sub txtHourOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourOn.TextChanged
        If Val(txtHourOn.Text) > 23 Then
            txtHourOn.Text = "23"
            MsgBox("The maximum value is 23." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' Pads a single digit when focus leaves, so "7" becomes "07". Empty text and two-digit text
    ''' stay as they are. The other boxes keep this same pattern, and it lets cmdOK_Click compare
    ''' the two-digit "00" strings.
    ''' </summary>
    Private Sub txtHourOn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourOn.Leave
        If Len(txtHourOn.Text) = 1 Then
            txtHourOn.Text = "0" & txtHourOn.Text
        End If
    End Sub

    ''' <summary>
    ''' Lets through only backspace (8) and the digits 0–9 (48–57). Any other key is replaced with
    ''' Chr(0), so the box never receives it. Every time box below uses the same filter.
    ''' </summary>
    Private Sub txtHourOn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourOn.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Minutes are clamped to 59 in the same way that hours are clamped to 23.
    ''' </summary>
    Private Sub txtMinOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOn.TextChanged
        If Val(txtMinOn.Text) > 59 Then
            txtMinOn.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtMinOn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOn.Leave
        If Len(txtMinOn.Text) = 1 Then
            txtMinOn.Text = "0" & txtMinOn.Text
        End If
    End Sub

    Private Sub txtMinOn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOn.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtHourOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourOff.TextChanged
        If Val(txtHourOff.Text) > 23 Then
            txtHourOff.Text = "23"
            MsgBox("The maximum value is 23." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtHourOff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourOff.Leave
        If Len(txtHourOff.Text) = 1 Then
            txtHourOff.Text = "0" & txtHourOff.Text
        End If
    End Sub

    Private Sub txtHourOff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourOff.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtMinOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOff.TextChanged
        If Val(txtMinOff.Text) > 59 Then
            txtMinOff.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtMinOff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinOff.Leave
        If Len(txtMinOff.Text) = 1 Then
            txtMinOff.Text = "0" & txtMinOff.Text
        End If
    End Sub

    Private Sub txtMinOff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOff.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtHourFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourFrom.TextChanged
        If Val(txtHourFrom.Text) > 23 Then
            txtHourFrom.Text = "23"
            MsgBox("The maximum value is 23." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtHourFrom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourFrom.Leave
        If Len(txtHourFrom.Text) = 1 Then
            txtHourFrom.Text = "0" & txtHourFrom.Text
        End If
    End Sub

    Private Sub txtHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourFrom.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtMinFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinFrom.TextChanged
        If Val(txtMinFrom.Text) > 59 Then
            txtMinFrom.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtMinFrom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinFrom.Leave
        If Len(txtMinFrom.Text) = 1 Then
            txtMinFrom.Text = "0" & txtMinFrom.Text
        End If
    End Sub

    Private Sub txtMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinFrom.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtHourTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourTo.TextChanged
        If Val(txtHourTo.Text) > 23 Then
            txtHourTo.Text = "23"
            MsgBox("The maximum value is 23." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtHourTo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHourTo.Leave
        If Len(txtHourTo.Text) = 1 Then
            txtHourTo.Text = "0" & txtHourTo.Text
        End If
    End Sub

    Private Sub txtHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourTo.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Written as &gt;= 60 rather than &gt; 59. Because the filter allows only digit input, both
    ''' forms clamp the same values.
    ''' </summary>
    Private Sub txtMinTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinTo.TextChanged
        If Val(txtMinTo.Text) >= 60 Then
            txtMinTo.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtMinTo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinTo.Leave
        If Len(txtMinTo.Text) = 1 Then
            txtMinTo.Text = "0" & txtMinTo.Text
        End If
    End Sub

    Private Sub txtMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinTo.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Duration hours are capped at 11, not 23. For example, "15" becomes "11" with a message. The
    ''' off-duration hour box below uses the same cap.
    ''' </summary>
    Private Sub txtDurationHourOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationHourOn.TextChanged
        If Val(txtDurationHourOn.Text) > 11 Then
            txtDurationHourOn.Text = "11"
            MsgBox("The maximum value is 11." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtDurationHourOn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationHourOn.Leave
        If Len(txtDurationHourOn.Text) = 1 Then
            txtDurationHourOn.Text = "0" & txtDurationHourOn.Text
        End If
    End Sub

    Private Sub txtDurationHourOn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDurationHourOn.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Duration minutes use the same 0–59 range as the clock minutes.
    ''' </summary>
    Private Sub txtDurationMinOn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationMinOn.TextChanged
        If Val(txtDurationMinOn.Text) >= 60 Then
            txtDurationMinOn.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtDurationMinOn_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationMinOn.Leave
        If Len(txtDurationMinOn.Text) = 1 Then
            txtDurationMinOn.Text = "0" & txtDurationMinOn.Text
        End If
    End Sub

    Private Sub txtDurationMinOn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDurationMinOn.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtDurationHourOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationHourOff.TextChanged
        If Val(txtDurationHourOff.Text) > 11 Then
            txtDurationHourOff.Text = "11"
            MsgBox("The maximum value is 11." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    Private Sub txtDurationHourOff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationHourOff.Leave
        If Len(txtDurationHourOff.Text) = 1 Then
            txtDurationHourOff.Text = "0" & txtDurationHourOff.Text
        End If
    End Sub

    Private Sub txtDurationHourOff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDurationHourOff.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtDurationMinOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationMinOff.TextChanged
        If Val(txtDurationMinOff.Text) >= 60 Then
            txtDurationMinOff.Text = "59"
            MsgBox("The maximum value is 59." & Space(6), MsgBoxStyle.Information, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' The last box follows the same padding pattern, so every duration is stored as two digits
    ''' once focus has left it.
    ''' </summary>
    Private Sub txtDurationMinOff_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDurationMinOff.Leave
        If Len(txtDurationMinOff.Text) = 1 Then
            txtDurationMinOff.Text = "0" & txtDurationMinOff.Text
        End If
    End Sub

    Private Sub txtDurationMinOff_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDurationMinOff.KeyPress
        If Not (Asc(e.KeyChar) = 8 Or (Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = Chr(0)
        End If
    End Sub


    ''' <summary>
    ''' Returns True when the box has text. When the box is empty it shows a message, moves focus to
    ''' the box and returns False. Callers exit on False, so only the first empty box is reported.
    ''' </summary>
    Private Function IsNull(ByRef txtPass As TextBox) As Boolean
        If txtPass.Text = "" Then
            MsgBox("Please input a value." & Space(6), MsgBoxStyle.Exclamation, "ATC")
            txtPass.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Validates the checked mode, writes its strings to frmWTimer and then scans the grid for
    ''' overlaps. The form closes only when every check passes. On any Exit Sub the form stays open
    ''' with f_flgCancel unchanged.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim intHourFromSetting As Integer
        Dim intHourToSetting As Integer
        Dim intMinFromSetting As Integer
        Dim intMinToSetting As Integer
        Dim intHourFromRec As Integer
        Dim intHourToRec As Integer
        Dim intMinFromRec As Integer
        Dim intMinToRec As Integer
        Dim flgMidnight As Boolean
        Dim GridBasic As DataGridView
        Dim intSelectedIndex As Integer
        Dim intRecord As Integer
        Dim strMsg As String
        Dim intStartTime As Integer
        Dim intFinishTime As Integer
        Dim intStartTimeRec As Integer
        Dim intFinishTimeRec As Integer

        If optTimer.Checked = True Then
            ' The boxes are checked in screen order, so the first empty one gets focus.
            If Not (IsNull(Me.txtHourOn)) Then Exit Sub
            If Not (IsNull(Me.txtMinOn)) Then Exit Sub
            If Not (IsNull(Me.txtHourOff)) Then Exit Sub
            If Not (IsNull(Me.txtMinOff)) Then Exit Sub

            ' The times are compared as text, so equal spans are caught once both boxes are padded
            ' to two digits. A span that starts and stops at the same moment is rejected.
            If txtHourOn.Text = txtHourOff.Text And txtMinOn.Text = txtMinOff.Text Then
                MsgBox("The value " & txtHourOn.Text & ":" & txtMinOn.Text & " must be different." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                txtHourOn.Focus()
                Exit Sub
            End If

            ' CInt cannot fail here, because the checks above guarantee digits only and no empty
            ' text.
            intHourFromSetting = CInt(txtHourOn.Text)
            intHourToSetting = CInt(txtHourOff.Text)
            intMinFromSetting = CInt(txtMinOn.Text)
            intMinToSetting = CInt(txtMinOff.Text)

            ' Midnight crossing is decided from the start and stop times. When the start is later,
            ' the stop moves to the next day. For example, 22:30-02:15 gives start 1350 and finish 26*60+15
            ' = 1575.
            If intHourFromSetting > intHourToSetting Or (intHourFromSetting = intHourToSetting And intMinFromSetting > intMinToSetting) Then
                intHourToSetting = intHourToSetting + 24
                flgMidnight = True
            End If

            intStartTime = (intHourFromSetting * 60) + intMinFromSetting
            intFinishTime = (intHourToSetting * 60) + intMinToSetting

            ' Timer mode stores the on/off times and blanks every Cycle field. These writes happen
            ' before the overlap check below, so frmWTimer already holds them if that check
            ' rejects the setting.
            frmWTimer.f_sHourOn = txtHourOn.Text
            frmWTimer.f_sMinOn = txtMinOn.Text
            frmWTimer.f_sHourOff = txtHourOff.Text
            frmWTimer.f_sMinOff = txtMinOff.Text
            frmWTimer.f_sHourStart = ""
            frmWTimer.f_sMinStart = ""
            frmWTimer.f_sHourStop = ""
            frmWTimer.f_sMinStop = ""

            frmWTimer.f_sDurationHourOn = ""
            frmWTimer.f_sDurationMinOn = ""
            frmWTimer.f_sDurationHourOff = ""
            frmWTimer.f_sDurationMinOff = ""

            frmWTimer.f_sEditAction = "Timer"

        ElseIf optCycle.Checked = True Then
            ' Cycle mode requires all eight boxes, in the order they appear on screen.
            If Not (IsNull(Me.txtHourFrom)) Then Exit Sub
            If Not (IsNull(Me.txtMinFrom)) Then Exit Sub
            If Not (IsNull(Me.txtHourTo)) Then Exit Sub
            If Not (IsNull(Me.txtMinTo)) Then Exit Sub
            If Not (IsNull(Me.txtDurationHourOn)) Then Exit Sub
            If Not (IsNull(Me.txtDurationMinOn)) Then Exit Sub
            If Not (IsNull(Me.txtDurationHourOff)) Then Exit Sub
            If Not (IsNull(Me.txtDurationMinOff)) Then Exit Sub

            ' Same rule as Timer mode: the window cannot start and stop at the same time.
            If txtHourFrom.Text = txtHourTo.Text And txtMinFrom.Text = txtMinTo.Text Then
                MsgBox("The value " & txtHourFrom.Text & ":" & txtMinFrom.Text & " must be different." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                txtHourFrom.Focus()
                Exit Sub
            End If

            ' The text is compared with "00" literally, so a zero duration is caught in its padded
            ' form. For example, on-duration 00:00 is rejected, while 00:05 passes.
            If txtDurationHourOn.Text = "00" And txtDurationMinOn.Text = "00" Then
                MsgBox("The duration cannot be 00:00." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                txtDurationHourOn.Focus()
                Exit Sub
            End If

            If txtDurationHourOff.Text = "00" And txtDurationMinOff.Text = "00" Then
                MsgBox("The duration cannot be 00:00." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                txtDurationHourOff.Focus()
                Exit Sub
            End If

            ' From here on, Cycle mode reuses the Timer variables, so the overlap scan below
            ' handles both modes in the same way.
            intHourFromSetting = CInt(txtHourFrom.Text)
            intHourToSetting = CInt(txtHourTo.Text)
            intMinFromSetting = CInt(txtMinFrom.Text)
            intMinToSetting = CInt(txtMinTo.Text)

            ' Same midnight rule as Timer mode. For example, 23:00 to 01:00 gives start 1380 and
            ' finish 25*60 = 1500, and flgMidnight is set.
            If intHourFromSetting > intHourToSetting Or (intHourFromSetting = intHourToSetting And intMinFromSetting > intMinToSetting) Then
                intHourToSetting = intHourToSetting + 24
                flgMidnight = True
            End If

            intStartTime = (intHourFromSetting * 60) + intMinFromSetting
            intFinishTime = (intHourToSetting * 60) + intMinToSetting

            ' Cycle mode blanks the Timer fields and stores its window and both durations. Only
            ' the from/to window takes part in the overlap scan.
            frmWTimer.f_sHourOn = ""
            frmWTimer.f_sMinOn = ""
            frmWTimer.f_sHourOff = ""
            frmWTimer.f_sMinOff = ""
            frmWTimer.f_sHourStart = txtHourFrom.Text
            frmWTimer.f_sMinStart = txtMinFrom.Text
            frmWTimer.f_sHourStop = txtHourTo.Text
            frmWTimer.f_sMinStop = txtMinTo.Text

            frmWTimer.f_sDurationHourOn = txtDurationHourOn.Text
            frmWTimer.f_sDurationMinOn = txtDurationMinOn.Text
            frmWTimer.f_sDurationHourOff = txtDurationHourOff.Text
            frmWTimer.f_sDurationMinOff = txtDurationMinOff.Text

            frmWTimer.f_sEditAction = "Cycle"
        End If

        '///////////////////////////////////
        ' Check Overlap
        '///////////////////////////////////
        ' Initailize the grid and the index for the selected row.
        GridBasic = frmWTimer.GridBasic1
        ' The selected row is the entry being edited. It is skipped below so the entry is not
        ' compared with itself.
        If f_sPageName = "TabPage1" Then
            GridBasic = frmWTimer.GridBasic1
            intSelectedIndex = frmWTimer.f_iSelectedIndex1
        ElseIf f_sPageName = "TabPage2" Then
            GridBasic = frmWTimer.GridBasic2
            intSelectedIndex = frmWTimer.f_iSelectedIndex2
        End If

        ' Scans a fixed 20 rows, 0 to 19, and builds an ordinal for the message: 1st, 2nd, 3rd,
        ' then 4th to 20th.
        For intRecord = 0 To 19
            If intRecord = 0 Then
                strMsg = "1st"
            ElseIf intRecord = 1 Then
                strMsg = "2nd"
            ElseIf intRecord = 2 Then
                strMsg = "3rd"
            Else
                strMsg = (intRecord + 1) & "th"
            End If

            ' A row counts as filled when column 1 is not empty. Its times come from
            ' frmWTimer.arrTimeInterval at the same index, so the grid and the array must stay
            ' aligned row for row.
            If Not intRecord = intSelectedIndex Then
                ' Check the Timer/Cycle List is empty or not in Grid.
                If Not GridBasic.Rows(intRecord).Cells(1).Value = "" Then
                    ' Record times become minutes since midnight. For example, 09:30 gives 9*60 +
                    ' 30 = 570.
                    intHourFromRec = CInt(frmWTimer.arrTimeInterval(intRecord).sHourFrom)
                    intHourToRec = CInt(frmWTimer.arrTimeInterval(intRecord).sHourTo)
                    intMinFromRec = intHourFromRec * 60 + Val(frmWTimer.arrTimeInterval(intRecord).sMinFrom)
                    intMinToRec = intHourToRec * 60 + Val(frmWTimer.arrTimeInterval(intRecord).sMinTo)
                    ' The record crosses midnight, so its end moves to the next day. For example,
                    ' 22:00 to 02:00 gives 1320 to 26*60 = 1560.
                    If intMinFromRec > intMinToRec Then
                        intHourToRec = intHourToRec + 24
                        intMinToRec = intHourToRec * 60 + Val(frmWTimer.arrTimeInterval(intRecord).sMinTo)

                        ' When both the record and the setting cross midnight, both contain
                        ' midnight, so they are reported as overlapping with no further test.
                        If flgMidnight = True Then
                            MsgBox("The settings overlap the " & strMsg & " record(" & frmWTimer.arrTimeInterval(intRecord).sHourFrom & ":" & frmWTimer.arrTimeInterval(intRecord).sMinFrom & " ~ " & frmWTimer.arrTimeInterval(intRecord).sHourTo & ":" & frmWTimer.arrTimeInterval(intRecord).sMinTo & ") in grid." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                            Exit Sub
                        Else
                            ' Despite their names, these hold the setting's hours plus 24. This
                            ' moves the setting onto the next day so it can be compared with the
                            ' after-midnight part of the record. For example, a setting of 01:00
                            ' to 03:00 becomes 1500 to 1620, which starts inside a record of 1320
                            ' to 1560.
                            intStartTimeRec = intHourFromSetting + 24
                            intFinishTimeRec = intHourToSetting + 24

                            intStartTime = (intStartTimeRec * 60) + intMinFromSetting
                            intFinishTime = (intFinishTimeRec * 60) + intMinToSetting

                            If intStartTime >= intMinFromRec And intStartTime <= intMinToRec Or _
                               intFinishTime >= intMinFromRec And intFinishTime <= intMinToRec Or _
                               intMinFromRec >= intStartTime And intMinFromRec <= intFinishTime Or _
                               intMinToRec >= intFinishTime And intMinToRec <= intFinishTime Then
                                MsgBox("The settings overlap the " & strMsg & " record(" & frmWTimer.arrTimeInterval(intRecord).sHourFrom & ":" & frmWTimer.arrTimeInterval(intRecord).sMinFrom & " ~ " & frmWTimer.arrTimeInterval(intRecord).sHourTo & ":" & frmWTimer.arrTimeInterval(intRecord).sMinTo & ") in grid." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                                Exit Sub
                            End If
                        End If

                    End If

                    ' Recomputes the unshifted setting, because the branch above may have
                    ' overwritten intStartTime and intFinishTime. Ends are inclusive, so
                    ' 08:00–10:00 against a record of 10:00–12:00 gives finish 600, which equals
                    ' the record start 600, and this counts as an overlap.
                    intStartTime = (intHourFromSetting * 60) + intMinFromSetting
                    intFinishTime = (intHourToSetting * 60) + intMinToSetting

                    ' Compare with each row
                    If intStartTime >= intMinFromRec And intStartTime <= intMinToRec Or _
                       intFinishTime >= intMinFromRec And intFinishTime <= intMinToRec Or _
                       intMinFromRec >= intStartTime And intMinFromRec <= intFinishTime Or _
                       intMinToRec >= intFinishTime And intMinToRec <= intFinishTime Then
                        MsgBox("The settings overlap the " & strMsg & " record(" & frmWTimer.arrTimeInterval(intRecord).sHourFrom & ":" & frmWTimer.arrTimeInterval(intRecord).sMinFrom & " ~ " & frmWTimer.arrTimeInterval(intRecord).sHourTo & ":" & frmWTimer.arrTimeInterval(intRecord).sMinTo & ") in grid." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                        Exit Sub
                    End If

                    If flgMidnight = True Then
                        ' The setting crosses midnight and this record does not. Moving the record
                        ' one day later tests it against the setting's early-morning part. For
                        ' example, a setting of 22:00 to 02:00 (1320 to 1560) and a record of
                        ' 01:00 to 03:00 (1500 to 1620) overlap.
                        intHourFromRec = intHourFromRec + 24
                        intHourToRec = intHourToRec + 24
                        intMinFromRec = intHourFromRec * 60 + Val(frmWTimer.arrTimeInterval(intRecord).sMinFrom)
                        intMinToRec = intHourToRec * 60 + Val(frmWTimer.arrTimeInterval(intRecord).sMinTo)

                        ' Compare with each row
                        If intStartTime >= intMinFromRec And intStartTime <= intMinToRec Or _
                           intFinishTime >= intMinFromRec And intFinishTime <= intMinToRec Or _
                           intMinFromRec >= intStartTime And intMinFromRec <= intFinishTime Or _
                           intMinToRec >= intFinishTime And intMinToRec <= intFinishTime Then
                            MsgBox("The settings overlap the " & strMsg & " record(" & frmWTimer.arrTimeInterval(intRecord).sHourFrom & ":" & frmWTimer.arrTimeInterval(intRecord).sMinFrom & " ~ " & frmWTimer.arrTimeInterval(intRecord).sHourTo & ":" & frmWTimer.arrTimeInterval(intRecord).sMinTo & ") in grid." & Space(6), MsgBoxStyle.Exclamation, "ATC")
                            Exit Sub
                        End If
                    End If

                End If
            End If
        Next

        ' Reached only when no filled row overlaps. The values written above stay in frmWTimer,
        ' and f_flgCancel = False marks the dialog as accepted.
        frmWTimer.f_flgCancel = False
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves the frmWTimer fields untouched and marks the dialog as cancelled before closing and
    ''' disposing the form.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmWTimer.f_flgCancel = True
        Me.Close()
        Me.Dispose()
    End Sub
End Class
