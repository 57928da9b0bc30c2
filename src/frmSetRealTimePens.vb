' Edits one real-time trend pen: a pen source (None, AI, AQ, AM or RAM), its index, and max, high
' and low values. The caller sets the public fields before showing the dialog. Load splits the
' stored data string into the combo and the index box, then lays out and labels the controls. OK
' validates the input and runs an UPDATE on TrendRealTime, using one of two shared connections
' picked by the caller's form name. It then writes the values back onto the matching caller form
' and clears its cancel flag. Cancel and Escape close without touching the caller's fields.
Imports System.Data.OleDb
Public Class frmSetRealTimePens
    ''' <summary>
    ''' The caller's form name. It selects the connection, the form that receives the results and
    ''' the pen-key format, and decides whether RAM is offered. Some checks are substring matches
    ''' ("1188", "5288", "5388"); others are the exact match "frmAnalogInfo".
    ''' </summary>
    Public f_sFormName As String
    Public f_sSNum As String
    Public f_iPen As Integer
    ''' <summary>
    ''' Either "None" or a source prefix followed by an index, such as "AI12" or "RAM200".
    ''' </summary>
    Public f_sData As String
    Public f_iMax As Integer
    Public f_iHigh As Integer
    Public f_iLow As Integer

    Private Sub frmSetPens_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Escape Then Dispose()

    End Sub
    Private Sub frmSetPens_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' In English the pen number is appended to the designer title; in other languages the
        ' title is rebuilt from language strings.
        If frmMainMDI.f_sLanguage = "Eng" Then
            Me.Text &= f_iPen
        Else
            Me.Text = " " & LoadLangString("0270") & " " & f_iPen & " " & LoadLangString("0282")
        End If

        ' Setting cboPen.Text raises cboPen_TextChanged before txtPen is filled. That handler may
        ' put "0" in txtPen, which the next line then overwrites; for "None" it disables txtPen.
        If f_sData <> "None" Then
            ' RAM is the only three-letter prefix, so "RAM15" splits into "RAM" and "15", while
            ' "AQ7" splits into "AQ" and "7".
            If Mid(f_sData, 1, 3) = "RAM" Then
                cboPen.Text = Strings.Left(f_sData, 3)
                txtPen.Text = Strings.Right(f_sData, Len(f_sData) - 3)
            Else
                cboPen.Text = Strings.Left(f_sData, 2)
                txtPen.Text = Strings.Right(f_sData, Len(f_sData) - 2)
            End If
        Else
            cboPen.Text = "None"
            txtPen.Text = ""
        End If

        txtMax.Text = f_iMax
        txtHigh.Text = f_iHigh
        txtLow.Text = f_iLow


        ' resize dialog
        Me.Size = New Size(264, 249)
        ' move label location.
        lblPen.SetBounds(49, 30, 50, 15)
        lblPen.Font = g_fFontA9
        lblPen.Text = EliminateSpace(LoadLangString("0220"))
        lblMax.SetBounds(49, 60, 50, 15)
        lblMax.Font = g_fFontA9
        lblMax.Text = LoadLangString("0275")
        lblHiAlarm.SetBounds(31, 89, 68, 15)
        lblHiAlarm.Font = g_fFontA9
        lblHiAlarm.Text = LoadLangString("0279")
        lblLoAlarm.SetBounds(34, 118, 65, 15)
        lblLoAlarm.Font = g_fFontA9
        lblLoAlarm.Text = LoadLangString("0280")

        ' SET TEXTBOX AND LABEL LOCATION
        cboPen.SetBounds(101, 26, 73, 23)
        cboPen.Font = g_fFontC9
        txtPen.SetBounds(176, 27, 39, 21)
        txtPen.Font = g_fFontA9
        txtMax.SetBounds(101, 57, 86, 21)
        txtMax.Font = g_fFontA9
        txtHigh.SetBounds(101, 86, 86, 21)
        txtHigh.Font = g_fFontA9
        txtLow.SetBounds(101, 115, 86, 21)
        txtLow.Font = g_fFontA9

        ' set command location
        cmdOK.SetBounds(46, 162, 60, 32)
        cmdOK.Font = g_fFontA9
        cmdOK.Text = g_strCmdOK
        cmdCancel.SetBounds(157, 162, 60, 32)
        cmdCancel.Font = g_fFontA9
        cmdCancel.Text = g_strCmdCancel


        ' The list is filled after the text was set, so the text loaded above stays. RAM is
        ' offered only when the caller's name contains "5388".
        cboPen.Items.Clear()
        cboPen.Items.Add("None")
        cboPen.Items.Add("AI")
        cboPen.Items.Add("AQ")
        cboPen.Items.Add("AM")
        If InStr(f_sFormName, "5388") > 0 Then
            cboPen.Items.Add("RAM")
        End If
        ' From frmAnalogInfo the pen source is fixed; only max, high and low are editable, and
        ' focus starts on max.
        If f_sFormName = "frmAnalogInfo" Then
            cboPen.Enabled = False
            cboPen.SelectionStart = 0
            cboPen.SelectionLength = 0
            txtPen.Enabled = False
            txtMax.Focus()
        End If


    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        ' With "None" every check is skipped, and whatever max, high and low hold are still
        ' written. Otherwise only the upper index limit is tested: AI 63, AQ 31, AM 511, RAM 255.
        If cboPen.Text <> "None" Then
            If Trim(txtPen.Text) = "" Then
                MsgBox("Please input a number." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                txtPen.Focus()
                Exit Sub
            Else
                If cboPen.Text = "AI" Then
                    If Val(txtPen.Text) > 63 Then
                        MsgBox("The index of AI is between 0 and 63." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                        txtPen.Focus()
                        Exit Sub
                    End If
                ElseIf cboPen.Text = "AQ" Then
                    If Val(txtPen.Text) > 31 Then
                        MsgBox("The index of AQ is between 0 and 31." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                        txtPen.Focus()
                        Exit Sub
                    End If
                ElseIf cboPen.Text = "AM" Then
                    If Val(txtPen.Text) > 511 Then
                        MsgBox("The index of AM is between 0 and 511." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                        txtPen.Focus()
                        Exit Sub
                    End If
                ElseIf cboPen.Text = "RAM" Then
                    If Val(txtPen.Text) > 255 Then
                        MsgBox("The index of RAM is between 0 and 255." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                        txtPen.Focus()
                        Exit Sub
                    End If
                End If
            End If
            ' Max must be non-blank and not 0. Blank high or low becomes 0 before the comparison.
            If Trim(txtMax.Text) = "" Then
                MsgBox("Please input a number." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                txtMax.Focus()
                Exit Sub
            ElseIf Val(txtMax.Text) = 0 Then
                MsgBox("Please input a number greater than 0." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                txtMax.Focus()
                Exit Sub
            End If
            If Trim(txtHigh.Text) = "" Then
                txtHigh.Text = 0
            End If
            If Trim(txtLow.Text) = "" Then
                txtLow.Text = 0
            End If
            ' High must be strictly greater than low, so high 5 and low 5 is rejected, as is high
            ' 0 and low 0.
            If Val(txtHigh.Text) <= Val(txtLow.Text) Then
                MsgBox("The value of High must be greater than the value of Low." & Space(6), MsgBoxStyle.Exclamation, "Zentra")
                txtHigh.Focus()
                Exit Sub
            End If
        End If
        Dim sPen As String
        ' For frmAnalogInfo, pens below 10 are zero-padded (3 gives "Pen03"); other callers use
        ' "Pen3".
        If f_sFormName = "frmAnalogInfo" Then
            If f_iPen < 10 Then
                sPen = "Pen0" & f_iPen
            Else
                sPen = "Pen" & f_iPen
            End If
        Else
            sPen = "Pen" & f_iPen
        End If
        Dim i As Integer
        Dim sSQL As String
        ' OleDb binds ? placeholders by position, so the parameters must be added in exactly this
        ' order; their names do not matter.
        sSQL = "Update TrendRealTime Set sData=?,iMax=?,iHigh=?,iLow=?" & _
                " Where SNum=? And Pen=?"
        Dim objCmd As OleDbCommand

        If f_sFormName = "frmAnalogInfo" Then
            objCmd = New OleDbCommand(sSQL, g_cnAnalog)
        Else
            objCmd = New OleDbCommand(sSQL, g_cnControl)
        End If
        ' The index passes through Val, so "AI007" is stored as "AI7".
        objCmd.Parameters.AddWithValue("@sData", If(cboPen.Text = "None", "None", cboPen.Text & Val(txtPen.Text)))
        objCmd.Parameters.AddWithValue("@iMax", Val(txtMax.Text))
        objCmd.Parameters.AddWithValue("@iHigh", Val(txtHigh.Text))
        objCmd.Parameters.AddWithValue("@iLow", Val(txtLow.Text))
        ' A Nothing serial number is sent as an empty string.
        objCmd.Parameters.AddWithValue("@SNum", If(f_sSNum, ""))
        objCmd.Parameters.AddWithValue("@Pen", sPen)

        ' A failed update shows the error and leaves the dialog open with the caller's fields
        ' unchanged. An update matching zero rows is not treated as a failure.
        Try
            i = objCmd.ExecuteNonQuery
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' Results go to the first caller whose name matches, checked in this order. Any other name
        ' falls through to frmAnalogInfo, where low goes to LowValue. f_sData here is the raw
        ' combo text plus the text-box text, not the Val form used for the database.
        If InStr(f_sFormName, "1188") > 0 Then
            DatabaseForm.f_sData = cboPen.Text + txtPen.Text
            DatabaseForm.f_iMax = txtMax.Text
            DatabaseForm.f_iHigh = txtHigh.Text
            DatabaseForm.f_iLow = txtLow.Text
            DatabaseForm.f_flgCancel = False
        ElseIf InStr(f_sFormName, "5288") > 0 Then
            DatabaseForm2.f_sData = cboPen.Text + txtPen.Text
            DatabaseForm2.f_iMax = txtMax.Text
            DatabaseForm2.f_iHigh = txtHigh.Text
            DatabaseForm2.f_iLow = txtLow.Text
            DatabaseForm2.f_flgCancel = False
        ElseIf InStr(f_sFormName, "5388") > 0 Then
            DatabaseForm3.f_sData = cboPen.Text + txtPen.Text
            DatabaseForm3.f_iMax = txtMax.Text
            DatabaseForm3.f_iHigh = txtHigh.Text
            DatabaseForm3.f_iLow = txtLow.Text
            DatabaseForm3.f_flgCancel = False
        Else
            frmAnalogInfo.f_sData = cboPen.Text + txtPen.Text
            frmAnalogInfo.f_iMax = txtMax.Text
            frmAnalogInfo.f_iHigh = txtHigh.Text
            frmAnalogInfo.LowValue = txtLow.Text
            frmAnalogInfo.f_flgCancel = False
        End If
        Close()
        Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Close()
        Dispose()
    End Sub

    Private Sub cboPen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPen.KeyDown
        ' Delete is swallowed and KeyPress blanks every typed character, so the combo's text
        ' changes only by choosing an item.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboPen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPen.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboPen_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPen.TextChanged
        ' For frmAnalogInfo the handler does nothing, so the values loaded in Load and the
        ' disabled txtPen stay as they are.
        If f_sFormName = "frmAnalogInfo" Then Exit Sub

        If cboPen.Text = "None" Then
            txtPen.Text = ""
            txtPen.Enabled = False
        Else
            ' Switching from None to a source starts the index at 0, so it is never blank.
            If txtPen.Text = "" Then txtPen.Text = "0"
            txtPen.Enabled = True
        End If
    End Sub

    Private Sub txtPen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPen.KeyPress
        ' Only backspace (8) and the digits 48 to 57 get through. Any other key is replaced with
        ' an empty character and dropped.
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ""
    End Sub

    Private Sub txtPen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPen.Leave
        ' Val normalises the text when focus leaves: "007" becomes "7" and "" becomes "0". sender
        ' is typed Object, so .Text is resolved late-bound.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtMax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMax.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ""
    End Sub

    Private Sub txtMax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMax.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHigh.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ""
    End Sub

    Private Sub txtHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHigh.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLow.KeyPress
        If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = ""
    End Sub

    Private Sub txtLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLow.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Walks the characters from 1 to Len, appending each one that is not a space. Nothing or an
    ''' empty string has length 0 and returns "".
    ''' </summary>
    Private Function EliminateSpace(ByVal sPass As String) As String
        ' removes every space character from a string.
        Dim i As Integer
        Dim j As Integer
        Dim sTemp As String
        i = Len(sPass)
        sTemp = ""
        For j = 1 To i
            If Mid(sPass, j, 1) <> " " Then
                sTemp = sTemp + Mid(sPass, j, 1)
            End If
        Next j
        Return sTemp
    End Function
End Class
