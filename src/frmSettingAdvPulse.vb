Option Explicit On

Imports vb = Microsoft.VisualBasic

''' <summary>
''' Editor of one pulse row of frmWTimer's advanced pulse grids: a start time and its weekdays.
''' The twin of frmSettingAdvTimer without the Off half. Data goes both ways through frmWTimer's
''' f_sHourOn, f_sMinOn, f_sTailOn and f_chk*On fields, and f_flgCancel.
''' </summary>
Partial Public Class frmSettingAdvPulse

#Region "FORM PROPERTIES"

    Private Sub frmSettingAdvPulse_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires once per show, so a warning box that closes does not move the focus here again.
        txtHourOn.Focus()

    End Sub

    Private Sub frmSettingAdvPulse_KeyDown(ByVal sender As Object, _
           ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            frmWTimer.f_flgCancel = True
            Me.Close()
        End If

    End Sub

    Private Sub frmSetting_Load _
               (ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        With frmWTimer

            If .opt12hr.Checked = True Then
                optAMOn.Enabled = True
                optPMOn.Enabled = True
                If .f_sTailOn = "AM" Then
                    optAMOn.Checked = True
                ElseIf .f_sTailOn = "PM" Then
                    optPMOn.Checked = True
                End If
            ' In 24-hour mode AM is forced and both options are disabled.
            ElseIf .opt24hr.Checked = True Then
                optAMOn.Enabled = False
                optAMOn.Checked = True
                optPMOn.Enabled = False
            End If

            If .f_sHourOn = "" Then
                txtHourOn.Text = ""
                optAMOn.Checked = True
                txtMinOn.Text = ""
            Else
                txtHourOn.Text = .f_sHourOn
                txtMinOn.Text = .f_sMinOn
            End If

            chkSunOn.Checked = .f_chkSunOn
            chkMonOn.Checked = .f_chkMonOn
            chkTueOn.Checked = .f_chkTueOn
            chkWedOn.Checked = .f_chkWedOn
            chkThuOn.Checked = .f_chkThuOn
            chkFriOn.Checked = .f_chkFriOn
            chkSatOn.Checked = .f_chkSatOn

            .f_flgExitSub = False

        End With

        SetLayout()

    End Sub

    Private Sub SetLayout()

        Me.Height = 230 : Me.Width = 461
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
        cmdOK.SetBounds(108, 151, 68, 32)
        cmdOK.Font = g_fFontA9
        cmdOK.Text = g_strCmdOK
        cmdCancel.SetBounds(273, 151, 68, 32)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel

    End Sub

    Private Sub txtHourOn_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOn.TextChanged

        Dim iMaxHour As Integer

        With frmWTimer

            If .f_flgExitSub = True Then Exit Sub

            ' The 12-hour limit is 11 because AM/PM carries the half-day; 24-hour mode allows 23.
            If .opt12hr.Checked = True Then
                iMaxHour = 11
            ElseIf .opt24hr.Checked = True Then
                iMaxHour = 23
            End If

            If Val(txtHourOn.Text) > iMaxHour Then
                txtHourOn.Text = CStr(iMaxHour)
                MsgBox("The maximum value is " & CStr(iMaxHour) & "." & Space(6), _
                       vbOKOnly + vbInformation, "ATC")
            End If

        End With

    End Sub

    Private Sub txtHourOn_Leave _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHourOn.Leave

        If Len(txtHourOn.Text) = 1 Then
            txtHourOn.Text = "0" & txtHourOn.Text
        End If

    End Sub

    Private Sub txtHourOn_KeyPress _
               (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHourOn.KeyPress

        If Not ((Asc(e.KeyChar) = 8) Or _
                     ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtMinOn_TextChanged _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOn.TextChanged

        With frmWTimer
            If .f_flgExitSub = True Then Exit Sub

            If Val(txtMinOn.Text) > 59 Then
                txtMinOn.Text = "59"
                MsgBox("The maximum value is 59." & Space(6), _
                   vbOKOnly + vbInformation, "ATC")
            End If

        End With

    End Sub

    Private Sub txtMinOn_Leave _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinOn.Leave

        If Len(txtMinOn.Text) = 1 Then
            txtMinOn.Text = "0" & txtMinOn.Text
        End If

    End Sub

    Private Sub txtMinOn_KeyPress _
                (ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinOn.KeyPress

        If Not ((Asc(e.KeyChar) = 8) Or _
                      ((Asc(e.KeyChar) >= 48) And (Asc(e.KeyChar) <= 57))) Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Returns True when txtPass has text. On an empty box it warns, moves focus there and
    ''' returns False.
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

            If Not IsNull(txtHourOn) Then Exit Sub
            If Not IsNull(txtMinOn) Then Exit Sub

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

            If optAMOn.Checked = True Then
                .f_sTailOn = "AM"
            ElseIf optPMOn.Checked = True Then
                .f_sTailOn = "PM"
            End If

            .f_sHourOn = txtHourOn.Text
            .f_sMinOn = txtMinOn.Text
            .f_chkSunOn = chkSunOn.Checked
            .f_chkMonOn = chkMonOn.Checked
            .f_chkTueOn = chkTueOn.Checked
            .f_chkWedOn = chkWedOn.Checked
            .f_chkThuOn = chkThuOn.Checked
            .f_chkFriOn = chkFriOn.Checked
            .f_chkSatOn = chkSatOn.Checked
            .f_flgCancel = False

            Me.Close()

        End With

    End Sub

    Private Sub cmdCancel_Click _
                (ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        frmWTimer.f_flgCancel = True
        Me.Close()

    End Sub

#End Region

End Class
