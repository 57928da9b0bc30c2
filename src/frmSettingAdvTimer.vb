' Dialog that edits an on time, an off time and the weekdays for each, working directly on fields
' of the frmWTimer form. Load copies frmWTimer's saved strings and flags into the controls and
' reads its opt12hr/opt24hr choice to set the AM/PM options. cmdOK validates and writes everything
' back, setting f_flgCancel to False, while cmdCancel and Escape set it to True and write nothing.
' The digit-only KeyPress filters, the TextChanged range caps and the Leave zero-padding together
' keep each box a small number within range. The caps are skipped while frmWTimer's f_flgExitSub
' is True.
Option Explicit On

Imports vb = Microsoft.VisualBasic
Imports System.Math
Imports System.Object

Partial Public Class frmSettingAdvTimer

#Region "FORM PROPERTIES"

    ''' <summary>
    ''' Shown fires only on the first show, so focus is put on txtHourOn once and is not moved
    ''' again when the form is reactivated.
    ''' </summary>
    Private Sub frmSettingAdvTimer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        txtHourOn.Focus()

    End Sub

    ''' <summary>
    ''' Escape behaves like cmdCancel: it flags the dialog as cancelled on frmWTimer and closes
    ''' without copying any control values back.
    ''' </summary>
    Private Sub frmSettingAdvTimer_KeyDown(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            frmWTimer.f_flgCancel = True
            Me.Close()
        End If

    End Sub

    Private Sub frmSetting_Load _
               (ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With frmWTimer

            ' In 12-hour mode all four AM/PM options are usable and the saved tails are restored;
            ' a tail that is neither "AM" nor "PM" leaves that pair as it was.
            If .opt12hr.Checked = True Then
                optAMOn.Enabled = True
                optPMOn.Enabled = True
                optAMOff.Enabled = True
                optPMOff.Enabled = True
                If .f_sTailOn = "AM" Then
                    optAMOn.Checked = True
                ElseIf .f_sTailOn = "PM" Then
                    optPMOn.Checked = True
                End If
                If .f_sTailOff = "AM" Then
                    optAMOff.Checked = True
                ElseIf .f_sTailOff = "PM" Then
                    optPMOff.Checked = True
                End If
            ' In 24-hour mode AM/PM has no meaning, so the options are locked with AM checked;
            ' cmdOK then stores "AM" as both tails.
            ElseIf .opt24hr.Checked = True Then
                optAMOn.Enabled = False
                optAMOn.Checked = True
                optPMOn.Enabled = False
                optAMOff.Enabled = False
                optAMOff.Checked = True
                optPMOff.Enabled = False
            End If

            ' An empty saved on-hour is taken as no saved time at all: every box is cleared and AM
            ' is checked, whatever the other saved fields hold. Otherwise all four boxes take
            ' their saved strings, even if some of those are empty.
            If .f_sHourOn = "" Then
                txtHourOn.Text = ""
                optAMOn.Checked = True
                txtMinOn.Text = ""
                If .opt12hr.Checked = True Then
                    txtHourOff.Text = ""
                    optAMOff.Checked = True
                End If
                If .opt24hr.Checked = True Then
                    txtHourOff.Text = ""
                End If
                txtMinOff.Text = ""
            Else
                txtHourOn.Text = .f_sHourOn
                txtMinOn.Text = .f_sMinOn
                txtHourOff.Text = .f_sHourOff
                txtMinOff.Text = .f_sMinOff
            End If

            chkSunOn.Checked = .f_chkSunOn
            chkMonOn.Checked = .f_chkMonOn
            chkTueOn.Checked = .f_chkTueOn
            chkWedOn.Checked = .f_chkWedOn
            chkThuOn.Checked = .f_chkThuOn
            chkFriOn.Checked = .f_chkFriOn
            chkSatOn.Checked = .f_chkSatOn
            chkSunOff.Checked = .f_chkSunOff
            chkMonOff.Checked = .f_chkMonOff
            chkTueOff.Checked = .f_chkTueOff
            chkWedOff.Checked = .f_chkWedOff
            chkThuOff.Checked = .f_chkThuOff
            chkFriOff.Checked = .f_chkFriOff
            chkSatOff.Checked = .f_chkSatOff

            ' Clearing the flag here, after the boxes are filled, lets the TextChanged range caps
            ' run for user edits; the assignments above are range-checked only if the flag was
            ' already False on entry.
            .f_flgExitSub = False

        End With

        SetLayout()

    End Sub

    ''' <summary>
    ''' Places every control at fixed pixel bounds and applies g_fFontA9. The Off controls repeat
    ''' the On controls' bounds exactly, and GroupBox3 is the same size as GroupBox2 but 126 pixels
    ''' lower (148 against 22). Button captions come from g_strCmdOK and g_strCmdCancel.
    ''' </summary>
    Private Sub SetLayout()

        Me.Height = 356 : Me.Width = 461
        GroupBox2.SetBounds(21, 22, 409, 107)
        GroupBox2.Font = g_fFontA9
        chkSunOn.SetBounds(26, 29, 48, 19)
        chkSunOn.Font = g_fFontA9
        chkMonOn.SetBounds(80, 29, 49, 19)
        chkMonOn.Font = g_fFontA9
        chkTueOn.SetBounds(135, 29, 47, 19)
        chkTueOn.Font = g_fFontA9
        chkWedOn.SetBounds(188, 29, 51, 19)
        chkWedOn.Font = g_fFontA9
        chkThuOn.SetBounds(245, 29, 47, 19)
        chkThuOn.Font = g_fFontA9
        chkFriOn.SetBounds(298, 29, 40, 19)
        chkFriOn.Font = g_fFontA9
        chkSatOn.SetBounds(344, 29, 44, 19)
        chkSatOn.Font = g_fFontA9
        Label4.SetBounds(32, 67, 35, 15)
        Label4.Font = g_fFontA9
        txtHourOn.SetBounds(75, 64, 33, 21)
        txtHourOn.Font = g_fFontA9
        Label2.SetBounds(114, 67, 10, 15)
        Label2.Font = g_fFontA9
        txtMinOn.SetBounds(130, 64, 33, 21)
        txtMinOn.Font = g_fFontA9
        optAMOn.SetBounds(188, 67, 41, 19)
        optAMOn.Font = g_fFontA9
        optPMOn.SetBounds(245, 67, 42, 19)
        optPMOn.Font = g_fFontA9
        GroupBox3.SetBounds(21, 148, 409, 107)
        GroupBox3.Font = g_fFontA9
        chkSunOff.SetBounds(26, 29, 48, 19)
        chkSunOff.Font = g_fFontA9
        chkMonOff.SetBounds(80, 29, 49, 19)
        chkMonOff.Font = g_fFontA9
        chkTueOff.SetBounds(135, 29, 47, 19)
        chkTueOff.Font = g_fFontA9
        chkWedOff.SetBounds(188, 29, 51, 19)
        chkWedOff.Font = g_fFontA9
        chkThuOff.SetBounds(245, 29, 47, 19)
        chkThuOff.Font = g_fFontA9
        chkFriOff.SetBounds(298, 29, 40, 19)
        chkFriOff.Font = g_fFontA9
        chkSatOff.SetBounds(344, 29, 44, 19)
        chkSatOff.Font = g_fFontA9
        Label1.SetBounds(32, 67, 35, 15)
        Label1.Font = g_fFontA9
        txtHourOff.SetBounds(75, 64, 33, 21)
        txtHourOff.Font = g_fFontA9
        Label7.SetBounds(114, 67, 10, 15)
        Label7.Font = g_fFontA9
        txtMinOff.SetBounds(130, 64, 33, 21)
        txtMinOff.Font = g_fFontA9
        optAMOff.SetBounds(188, 67, 41, 19)
        optAMOff.Font = g_fFontA9
        optPMOff.SetBounds(245, 67, 42, 19)
        optPMOff.Font = g_fFontA9
        cmdOK.SetBounds(108, 277, 68, 32)
        cmdOK.Font = g_fFontA9
        cmdOK.Text = g_strCmdOK
        cmdCancel.SetBounds(273, 277, 68, 32)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel

    End Sub

    Private Sub txtHourOn_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOn.TextChanged

        Dim iMaxHour As Integer

        With frmWTimer

            If .f_flgExitSub = True Then Exit Sub

            ' If neither opt12hr nor opt24hr is checked, iMaxHour stays 0 and any nonzero hour is cut
            ' to 0.
            If .opt12hr.Checked = True Then
                ' The 12-hour limit is 11, so hours run 0 to 11 with AM/PM choosing the half of
                ' the day; 24-hour hours run 0 to 23.
                iMaxHour = 11
            ElseIf .opt24hr.Checked = True Then
                iMaxHour = 23
            End If

            ' Val reads leading digits, so an empty box counts as 0 and passes. Example in 12-hour
            ' mode: typing 1 then 5 gives "15", Val is 15 > 11, so the text becomes "11" and the
            ' message shows; setting Text raises TextChanged again, but 11 is not above the limit,
            ' so it stops there.
            If Val(txtHourOn.Text) > iMaxHour Then
                txtHourOn.Text = CStr(iMaxHour)
                MsgBox("The maximum value is " & CStr(iMaxHour) & "." & Space(6), _
                       vbOKOnly + vbInformation, "ATC")
            End If

        End With

    End Sub

    Private Sub txtHourOn_Leave _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOn.Leave

        ' Pads a single digit to two on leaving, so "7" becomes "07"; an empty box stays empty and
        ' is caught later by cmdOK. The padded text raises TextChanged, which accepts it since the
        ' value is unchanged.
        If Len(txtHourOn.Text) = 1 Then
            txtHourOn.Text = "0" & txtHourOn.Text
        End If

    End Sub

    Private Sub txtHourOn_KeyPress _
               (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourOn.KeyPress

        ' Lets through only Backspace (code 8) and the digits 0 to 9 (codes 48 to 57); any other
        ' key is replaced with Chr(0) so no character is inserted.
        If Not ((Asc(e.KeyChar) = 8) Or _
                     ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtMinOn_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOn.TextChanged

        With frmWTimer
            If .f_flgExitSub = True Then Exit Sub

            ' Minutes cap at 59 the same way: "75" becomes "59" with a message, and an empty box
            ' counts as 0.
            If Val(txtMinOn.Text) > 59 Then
                txtMinOn.Text = "59"
                MsgBox("The maximum value is 59." & Space(6), _
                   vbOKOnly + vbInformation, "ATC")
            End If

        End With

    End Sub

    Private Sub txtMinOn_Leave _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOn.Leave

        ' Same two-digit padding as the hour box: "5" becomes "05".
        If Len(txtMinOn.Text) = 1 Then
            txtMinOn.Text = "0" & txtMinOn.Text
        End If

    End Sub

    Private Sub txtMinOn_KeyPress _
                (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOn.KeyPress

        ' Same digit-only filter as txtHourOn_KeyPress.
        If Not ((Asc(e.KeyChar) = 8) Or _
                      ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtHourOff_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOff.TextChanged

        Dim iMaxHour As Integer

        With frmWTimer

            If .f_flgExitSub = True Then Exit Sub

            ' Same limit as txtHourOn_TextChanged: 11 in 12-hour mode, 23 in 24-hour mode, 0 if
            ' neither is checked.
            If .opt12hr.Checked = True Then
                iMaxHour = 11
            ElseIf .opt24hr.Checked = True Then
                iMaxHour = 23
            End If

            If Val(txtHourOff.Text) > iMaxHour Then
                txtHourOff.Text = CStr(iMaxHour)
                MsgBox("The maximum value is " & CStr(iMaxHour) & "." & Space(6), _
                       vbOKOnly + vbInformation, "ATC")
            End If

        End With

    End Sub

    Private Sub txtHourOff_Leave _
               (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOff.Leave

        ' Same two-digit padding as the on-hour box.
        If Len(txtHourOff.Text) = 1 Then
            txtHourOff.Text = "0" & txtHourOff.Text
        End If

    End Sub

    Private Sub txtHourOff_KeyPress _
                (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourOff.KeyPress

        ' Same digit-only filter as txtHourOn_KeyPress.
        If Not ((Asc(e.KeyChar) = 8) Or _
                   ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtMinOff_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOff.TextChanged

        With frmWTimer
            If .f_flgExitSub = True Then Exit Sub

            ' Same 59 cap as txtMinOn_TextChanged.
            If Val(txtMinOff.Text) > 59 Then
                txtMinOff.Text = "59"
                MsgBox("The maximum value is 59." & Space(6), _
                   vbOKOnly + vbInformation, "ATC")
            End If

        End With


    End Sub

    Private Sub txtMinOff_Leave _
               (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOff.Leave

        ' Same two-digit padding as the other boxes.
        If Len(txtMinOff.Text) = 1 Then
            txtMinOff.Text = "0" & txtMinOff.Text
        End If

    End Sub

    Private Sub txtMinOff_KeyPress _
                (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOff.KeyPress

        ' Same digit-only filter as txtHourOn_KeyPress.
        If Not ((Asc(e.KeyChar) = 8) Or _
                 ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Returns False when the box is empty, after warning the user and moving focus to it, and True
    ''' when it holds any text; callers stop on False.
    ''' </summary>
    Private Function IsNull(ByRef txtPass As TextBox) As Boolean

        If txtPass.Text = "" Then
            MsgBox("Please input a value." & Space(6), _
                   vbOKOnly + vbExclamation, "ATC")
            txtPass.Focus()
            Return False
        End If

        Return True

    End Function

    Private Sub cmdOK_Click _
                (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        With frmWTimer

            ' The boxes are checked in on-hour, on-minute, off-hour, off-minute order, so focus
            ' lands on the first empty one and the later checks wait for the next click.
            If Not IsNull(txtHourOn) Then Exit Sub
            If Not IsNull(txtMinOn) Then Exit Sub
            If Not IsNull(txtHourOff) Then Exit Sub
            If Not IsNull(txtMinOff) Then Exit Sub

            ' Each of the On and Off groups needs at least one checked day; the warning moves
            ' focus to that group's Sunday box.
            If chkSunOn.Checked = False And _
                chkMonOn.Checked = False And _
                chkTueOn.Checked = False And _
                chkWedOn.Checked = False And _
                chkThuOn.Checked = False And _
                chkFriOn.Checked = False And _
                chkSatOn.Checked = False Then

                MsgBox("Please choose at least one weekday." & Space(6), _
                 vbOKOnly + vbExclamation, "ATC")

                chkSunOn.Focus()

                Exit Sub

            End If

            If chkSunOff.Checked = False And _
              chkMonOff.Checked = False And _
              chkTueOff.Checked = False And _
              chkWedOff.Checked = False And _
              chkThuOff.Checked = False And _
              chkFriOff.Checked = False And _
              chkSatOff.Checked = False Then

                MsgBox("Please choose at least one weekday." & Space(6), _
                 vbOKOnly + vbExclamation, "ATC")

                chkSunOff.Focus()

                Exit Sub

            End If

            ' If neither option of a pair is checked, the matching tail on frmWTimer keeps its old
            ' value.
            If optAMOn.Checked = True Then
                .f_sTailOn = "AM"
            ElseIf optPMOn.Checked = True Then
                .f_sTailOn = "PM"
            End If
            If optAMOff.Checked = True Then
                .f_sTailOff = "AM"
            ElseIf optPMOff.Checked = True Then
                .f_sTailOff = "PM"
            End If

            ' Nothing reaches frmWTimer until every check above passes, so a failed check leaves
            ' its saved values untouched. Times are stored as the box strings as they stand.
            .f_sHourOn = txtHourOn.Text
            .f_sMinOn = txtMinOn.Text
            .f_sHourOff = txtHourOff.Text
            .f_sMinOff = txtMinOff.Text
            .f_chkSunOn = chkSunOn.Checked
            .f_chkMonOn = chkMonOn.Checked
            .f_chkTueOn = chkTueOn.Checked
            .f_chkWedOn = chkWedOn.Checked
            .f_chkThuOn = chkThuOn.Checked
            .f_chkFriOn = chkFriOn.Checked
            .f_chkSatOn = chkSatOn.Checked
            .f_chkSunOff = chkSunOff.Checked
            .f_chkMonOff = chkMonOff.Checked
            .f_chkTueOff = chkTueOff.Checked
            .f_chkWedOff = chkWedOff.Checked
            .f_chkThuOff = chkThuOff.Checked
            .f_chkFriOff = chkFriOff.Checked
            .f_chkSatOff = chkSatOff.Checked
            ' False tells frmWTimer the dialog was accepted; cmdCancel and Escape set True
            ' instead.
            .f_flgCancel = False

            Me.Close()

        End With

    End Sub

    Private Sub cmdCancel_Click _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        ' Closes without writing back, so frmWTimer keeps its previous values and sees only the
        ' cancel flag.
        frmWTimer.f_flgCancel = True
        Me.Close()

    End Sub

#End Region

End Class
