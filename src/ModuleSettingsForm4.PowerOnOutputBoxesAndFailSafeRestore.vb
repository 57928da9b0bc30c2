' Handles input for a set of numeric text boxes and a serial-port restore command on a partial
' form. Each box gets a KeyPress filter that lets through only the digits 0 to 9 and backspace.
' Each box also gets a Leave handler that rewrites its text through Val, so a box left empty reads
' "0" and leading zeros are dropped. The six PFPOAO boxes and three ABFPOAO boxes also pass
' themselves to ValueChanged on focus and on every text change, and focus first writes the box's
' caption into its group's title label. The PAPOAO, PRPOAO and ABAPOAO boxes have no such hooks.
' The restore button runs CommandButtonPreHandle, empties both serial buffers, calls ReadCFS and
' then SettingParams, and reports the outcome by checking Err under On Error Resume Next rather
' than with Try blocks.
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form


#Region "ABF-POAO"

#Region "For Current"
    ''' <summary>
    ''' Filters each character typed into this box. The same body is repeated for every box in the
    ''' file, so any change to the accepted keys has to be made in each copy.
    ''' </summary>
    Private Sub txtAQ3PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PAPOAO.KeyPress
        ' Backspace (&H8) is tested first so that it is not caught by the digit range check below,
        ' and the user can still delete.
        If Asc(e.KeyChar) <> &H8 Then
            ' &H30 to &H39 are the characters '0' to '9'. A minus sign (&H2D) or a decimal point
            ' (&H2E) falls below this range, so only non-negative whole numbers can be typed.
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                ' The rejected key is replaced with a null character instead of reaching the box.
                ' Enter (&H0D) and Ctrl-key characters such as Ctrl+V (&H16) are outside the range
                ' and are replaced too.
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Leave is the second line of defence, for text that did not come through KeyPress.
    ''' </summary>
    Private Sub txtAQ3PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PAPOAO.Leave
        ' sender is typed Object, so .Text is resolved at run time through late binding. Val reads
        ' the leading number and ignores the rest: "" becomes "0", "0042" becomes "42" and "12ab"
        ' becomes "12".
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter as the AQ3 box above.
    ''' </summary>
    Private Sub txtAQ4PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PAPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same Val normalisation as the AQ3 box; nothing else in this group reacts to the new value.
    ''' </summary>
    Private Sub txtAQ4PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PAPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ5PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "ABF"
    ''' <summary>
    ''' The PFPOAO boxes, AQ0 to AQ5, use the same filter and Leave pair but also have the GotFocus
    ''' and TextChanged hooks further down.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' If the Val rewrite changes the text, for example "05" to "5", TextChanged fires and
    ''' ValueChanged runs again for this box.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ1PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ2PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ3PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ4PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ5PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Entering the box retitles lblPFPOAO_Title with this box's name and calls ValueChanged even
    ''' though the text has not changed, so the same call happens on focus as on edit.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ0"
        Call ValueChanged(txtAQ0PFPOAO)
    End Sub
    Private Sub txtAQ1PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ1"
        Call ValueChanged(txtAQ1PFPOAO)
    End Sub
    Private Sub txtAQ2PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ2"
        Call ValueChanged(txtAQ2PFPOAO)
    End Sub
    Private Sub txtAQ3PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ3"
        Call ValueChanged(txtAQ3PFPOAO)
    End Sub
    Private Sub txtAQ4PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ4"
        Call ValueChanged(txtAQ4PFPOAO)
    End Sub
    ''' <summary>
    ''' The caption is plain text; nothing here reads it back to work out which box is active,
    ''' because each handler passes its own box to ValueChanged.
    ''' </summary>
    Private Sub txtAQ5PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ5"
        Call ValueChanged(txtAQ5PFPOAO)
    End Sub

    ''' <summary>
    ''' Runs on every accepted keystroke and also when Leave rewrites the text, so ValueChanged can
    ''' run twice for a single edit.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFPOAO.TextChanged
        Call ValueChanged(txtAQ0PFPOAO)
    End Sub
    Private Sub txtAQ1PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFPOAO.TextChanged
        Call ValueChanged(txtAQ1PFPOAO)
    End Sub
    Private Sub txtAQ2PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFPOAO.TextChanged
        Call ValueChanged(txtAQ2PFPOAO)
    End Sub
    Private Sub txtAQ3PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PFPOAO.TextChanged
        Call ValueChanged(txtAQ3PFPOAO)
    End Sub
    Private Sub txtAQ4PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PFPOAO.TextChanged
        Call ValueChanged(txtAQ4PFPOAO)
    End Sub
    Private Sub txtAQ5PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PFPOAO.TextChanged
        Call ValueChanged(txtAQ5PFPOAO)
    End Sub
#End Region

#End Region

#Region "FRL-POAO"

#Region "For PR"

    ''' <summary>
    ''' The PRPOAO boxes, AQ0 to AQ5, get only the filter and the Leave normalisation. Unlike the
    ''' PFPOAO boxes, nothing here reacts to focus or text changes.
    ''' </summary>
    Private Sub txtAQ0PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty PR box is written back as "0" when focus moves on.
    ''' </summary>
    Private Sub txtAQ0PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ1PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ2PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ3PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ4PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PRPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ5PRPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "For AB"
    ''' <summary>
    ''' The ABAPOAO boxes, AQ0 to AQ2, have the filter and Leave handlers only. The matching ABFPOAO
    ''' boxes below add focus and text-change hooks.
    ''' </summary>
    Private Sub txtAQ0ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ0ABAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ1ABAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ2ABAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
#End Region

#Region "For AB"
    ''' <summary>
    ''' The ABFPOAO boxes, AQ0 to AQ2, repeat the full PFPOAO pattern: filter, Leave normalisation,
    ''' caption on focus, and ValueChanged on focus and on text change.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A rewrite that changes the text also triggers the TextChanged handler below, which calls
    ''' ValueChanged.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ1ABFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABFPOAO.KeyPress
        If Asc(e.KeyChar) <> &H8 Then
            If Asc(e.KeyChar) < &H30 OrElse Asc(e.KeyChar) > &H39 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub
    Private Sub txtAQ2ABFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ0ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABFPOAO.GotFocus
        ' Same order as the PFPOAO boxes: caption first, then the preview refresh for the box
        ' that gained focus.
        lblABFPOAO_Title.Text = "AB-Phase 0"
        Call ValueChanged(txtAQ0ABFPOAO)
    End Sub
    ''' <summary>
    ''' Captions for the ABF boxes read "AB-Phase n" rather than the bare "AQn" used for the PF
    ''' boxes, and they go to a separate label, lblABFPOAO_Title.
    ''' </summary>
    Private Sub txtAQ1ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABFPOAO.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 1"
        Call ValueChanged(txtAQ1ABFPOAO)
    End Sub
    Private Sub txtAQ2ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABFPOAO.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 2"
        Call ValueChanged(txtAQ2ABFPOAO)
    End Sub

    ''' <summary>
    ''' As with the PFPOAO boxes, this fires per keystroke and again when Leave rewrites a changed
    ''' value.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABFPOAO.TextChanged
        Call ValueChanged(txtAQ0ABFPOAO)
    End Sub
    ''' <summary>
    ''' Same hook for the AQ1 box; only the box passed in differs.
    ''' </summary>
    Private Sub txtAQ1ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABFPOAO.TextChanged
        Call ValueChanged(txtAQ1ABFPOAO)
    End Sub
    Private Sub txtAQ2ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABFPOAO.TextChanged
        Call ValueChanged(txtAQ2ABFPOAO)
    End Sub
#End Region

#End Region

#Region "CFS"

#Region "CFS Command"

    ''' <summary>
    ''' Runs the restore as a fixed sequence: gate check, buffer clearing, ReadCFS, SettingParams,
    ''' then a single report to the user.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        ' CommandButtonPreHandle decides, given TimerSearch, whether the command may run. When it
        ' returns False nothing else happens, not even the buffer clearing.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' From here on, any run-time error, including one raised inside a called procedure that
        ' has no handler of its own, moves execution to the next statement and is recorded in Err
        ' instead of being thrown. That is why Err.Number is checked after each risky step.
        On Error Resume Next
        ' Both buffers are emptied so that bytes left from earlier traffic are gone before ReadCFS
        ' runs.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        ' A positive error number from either discard is treated as a lost connection. For port 3
        ' the message starts "COM3 " and continues with g_strIsDisconnected, and ComIsDisconnected
        ' is called before leaving.
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected() : Exit Sub
        End If

        Dim ret As Boolean

        ' Err is cleared so that the check after ReadCFS sees only errors from ReadCFS and
        ' SettingParams, and not anything left over from the steps above.
        Err.Clear()
        ' If ReadCFS raises an unhandled error, execution resumes at the next line and ret keeps
        ' its default value of False.
        ret = ReadCFS(True)
        ' SettingParams runs whatever ReadCFS returned, before any error is checked, so it
        ' executes even after a failed read. An error it raises also lands in Err and would be the
        ' one shown below.
        SettingParams(TimerSearch)

        ' The confirmation appears only when ReadCFS returned True. An error raised by ReadCFS is
        ' reported to the user here.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If
        ' When ReadCFS returns False without an error, the method ends with no message box of its
        ' own.
        If ret = False Then Exit Sub
        ' The text comes from LoadLangString with key "0512" and is followed by ten spaces. The
        ' caption "ATC" matches the error box above.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub
#End Region

#End Region

End Class
