' Limits and cleans up numeric entry in the form's per-channel text boxes for AQ0 to AQ7, which
' come in several groups. Each KeyPress handler lets only digits and backspace into its box. Each
' Leave handler rewrites the box's text through Val, so whatever the box holds becomes a plain
' number once focus moves on. For the first group (PfcfsInput0 to 4 and AqPfCfsTextBox5 to 7),
' GotFocus puts the channel tag into the shared lblPFCFS_Title and calls ValueChanged with that
' box. TextChanged also calls ValueChanged, so each edit to those boxes is passed on, as is any
' Leave rewrite that changes their text. The Handles clauses, not the method names, decide which
' control each handler serves.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleans up txtAQ7PACFS the same way as the other boxes when focus leaves it: Val keeps the
    ''' leading number and drops the rest, so "12ab" becomes "12" and an empty box becomes "0".
    ''' </summary>
    Private Sub txtAQ7PACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PACFS.Leave
        ' sender is typed Object, so .Text is resolved by late binding at run time, which needs
        ' Option Strict Off. Val returns a Double that converts back to a string, so "007" becomes
        ' "7", and "100000000000000000000" comes back as "1E+20".
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' Keystroke filter for PfcfsInput0; the Handles clause binds it to that control whatever the
    ''' method name says, and every KeyPress handler below applies the same rule.
    ''' </summary>
    Private Sub txtAQ0PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfcfsInput0.KeyPress
        ' Character code 8 is backspace; it is let through before the range test, which would
        ' otherwise reject it and leave the user unable to delete.
        If Not Asc(e.KeyChar) = 8 Then
            ' Codes 48 to 57 are the digits 0 to 9. Any other typed character, including a decimal
            ' point, minus sign or space, is replaced by the null character, which the TextBox
            ' does not insert. As a result, only non-negative whole numbers can be typed.
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Assigning a changed Text here raises TextChanged on PfcfsInput0, so ValueChanged runs again
    ''' with the cleaned value, for example "" becoming "0".
    ''' </summary>
    Private Sub txtAQ0PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput0.Leave
        ' KeyPress never sees text set by code or pasted from the context menu, so this Val pass
        ' is what leaves the box holding a number after the user moves on.
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ1PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfcfsInput1.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput1.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ2PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfcfsInput2.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ2PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput2.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ3PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfcfsInput3.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ3PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput3.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ4PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfcfsInput4.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ4PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput4.Leave
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' From channel 5 on, the first group's boxes are named AqPfCfsTextBox rather than PfcfsInput;
    ''' filtering, cleanup and focus handling are the same as for channels 0 to 4.
    ''' </summary>
    Private Sub txtAQ5PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AqPfCfsTextBox5.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ5PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox5.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ6PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AqPfCfsTextBox6.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ6PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox6.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ7PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AqPfCfsTextBox7.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ7PFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox7.Leave
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' The shared label is retitled before ValueChanged is called, so lblPFCFS_Title already names
    ''' the focused channel when ValueChanged runs; focusing AQ3 and then AQ5 leaves "AQ5" showing.
    ''' </summary>
    Private Sub txtAQ0PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput0.GotFocus
        lblPFCFS_Title.Text = "AQ0"
        ' Passes the form's own field rather than sender, so ValueChanged receives a typed
        ' reference to this exact box instead of an Object.
        ValueChanged(Me.PfcfsInput0)
    End Sub

    Private Sub txtAQ1PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput1.GotFocus
        lblPFCFS_Title.Text = "AQ1"
        ValueChanged(Me.PfcfsInput1)
    End Sub

    Private Sub txtAQ2PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput2.GotFocus
        lblPFCFS_Title.Text = "AQ2"
        ValueChanged(Me.PfcfsInput2)
    End Sub

    Private Sub txtAQ3PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput3.GotFocus
        lblPFCFS_Title.Text = "AQ3"
        ValueChanged(Me.PfcfsInput3)
    End Sub

    Private Sub txtAQ4PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput4.GotFocus
        lblPFCFS_Title.Text = "AQ4"
        ValueChanged(Me.PfcfsInput4)
    End Sub

    Private Sub txtAQ5PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox5.GotFocus
        lblPFCFS_Title.Text = "AQ5"
        ValueChanged(Me.AqPfCfsTextBox5)
    End Sub

    Private Sub txtAQ6PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox6.GotFocus
        lblPFCFS_Title.Text = "AQ6"
        ValueChanged(Me.AqPfCfsTextBox6)
    End Sub

    Private Sub txtAQ7PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox7.GotFocus
        lblPFCFS_Title.Text = "AQ7"
        ValueChanged(Me.AqPfCfsTextBox7)
    End Sub

    ''' <summary>
    ''' Fires on every text change: typing (already limited to digits and backspace), the Leave
    ''' rewrite, or code. ValueChanged can therefore see intermediate values, such as an empty box
    ''' while the user deletes everything before typing a new number.
    ''' </summary>
    Private Sub txtAQ0PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput0.TextChanged
        ValueChanged(Me.PfcfsInput0)
    End Sub

    Private Sub txtAQ1PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput1.TextChanged
        ValueChanged(Me.PfcfsInput1)
    End Sub

    Private Sub txtAQ2PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput2.TextChanged
        ValueChanged(Me.PfcfsInput2)
    End Sub

    Private Sub txtAQ3PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput3.TextChanged
        ValueChanged(Me.PfcfsInput3)
    End Sub

    Private Sub txtAQ4PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfcfsInput4.TextChanged
        ValueChanged(Me.PfcfsInput4)
    End Sub

    Private Sub txtAQ5PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox5.TextChanged
        ValueChanged(Me.AqPfCfsTextBox5)
    End Sub

    Private Sub txtAQ6PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox6.TextChanged
        ValueChanged(Me.AqPfCfsTextBox6)
    End Sub

    Private Sub txtAQ7PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AqPfCfsTextBox7.TextChanged
        ValueChanged(Me.AqPfCfsTextBox7)
    End Sub

    ''' <summary>
    ''' The txtAQnPRCFS boxes only get the keystroke filter and the Leave cleanup here; nothing in
    ''' these handlers retitles lblPFCFS_Title or calls ValueChanged for them.
    ''' </summary>
    Private Sub txtAQ0PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ0PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PRCFS.Leave
        ' If the text is already a plain number such as "42", Val gives back the same text and the
        ' box is left as it was.
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ1PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PRCFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ2PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ2PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PRCFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ3PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ3PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PRCFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ4PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ4PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PRCFS.Leave
        ' Val also reads the &H and &O prefixes, so text such as "&H1F" placed in the box by code
        ' becomes "31" on Leave.
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ5PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ5PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PRCFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ6PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ6PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PRCFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ7PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7PRCFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ7PRCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PRCFS.Leave
        ' Last of the PRCFS channels; as with the others, a box left empty is written back as "0"
        ' rather than staying blank.
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' The ABACFS boxes cover channels 0 to 3 only, with the same digit filter and Val cleanup as
    ''' the eight-channel groups.
    ''' </summary>
    Private Sub txtAQ0ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABACFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ0ABACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABACFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ1ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABACFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1ABACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABACFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ2ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABACFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ2ABACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABACFS.Leave
        ' Val skips blanks inside the text, so "3 4" arriving by paste becomes "34" on Leave
        ' rather than "3".
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ3ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3ABACFS.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ3ABACFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3ABACFS.Leave
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' The AbPhase boxes cover channels 0 to 3 and are bound by their Handles clauses to handlers
    ''' named txtAQnABFCFS; each applies the same digit filter.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbPhase0Box.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ0ABFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase0Box.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ1ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbPhase1Box.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ1ABFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase1Box.Leave
        sender.Text = Val(sender.Text)

    End Sub

    Private Sub txtAQ2ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbPhase2Box.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAQ2ABFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase2Box.Leave
        sender.Text = Val(sender.Text)

    End Sub

    ''' <summary>
    ''' Filters AbPhase3Box keystrokes like the other boxes; leading zeros such as "007" are
    ''' accepted while typing because each key is checked on its own, not the resulting text.
    ''' </summary>
    Private Sub txtAQ3ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbPhase3Box.KeyPress
        If Not Asc(e.KeyChar) = 8 Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then e.KeyChar = ChrW(0)
        End If
    End Sub

End Class
