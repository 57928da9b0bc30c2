Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads the leading number and stops at the first character it cannot use, so "0042"
    ''' becomes "42", "12ab" becomes "12" and an empty box becomes "0". The Double it returns is
    ''' turned back into text through the late-bound sender, which only compiles with Option Strict
    ''' Off.
    ''' </summary>
    Private Sub txtAQ3ABFCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase3Box.Leave
        ' Setting Text here can raise TextChanged, so this box's ValueChanged handler may run once
        ' more with the cleaned value.
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The heading is set before ValueChanged runs, so the label already names this channel when
    ''' the value is refreshed.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase0Box.GotFocus
        ' GotFocus fires whenever the box receives focus, whether by a click, by Tab or by a Focus
        ' call in code, so the heading can change even when the user did not move focus.
        lblABFCFS_Title.Text = "AB-Phase 0"
        ' ValueChanged runs here even when the text is unchanged, so refocusing the same channel
        ' repeats the refresh. Passing AbPhase0Box instead of sender keeps the call typed to this
        ' control.
        ValueChanged(AbPhase0Box)
    End Sub

    Private Sub txtAQ1ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase1Box.GotFocus
        ' Each heading is a fixed literal per box, so the box and the label agree only because
        ' both carry the same digit, 1 here.
        lblABFCFS_Title.Text = "AB-Phase 1"
        ValueChanged(AbPhase1Box)
    End Sub

    Private Sub txtAQ2ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase2Box.GotFocus
        lblABFCFS_Title.Text = "AB-Phase 2"
        ValueChanged(AbPhase2Box)
    End Sub

    ''' <summary>
    ''' AbPhase3Box is the AB-phase box with a Val cleanup on Leave above, so when it gets focus
    ''' again ValueChanged sees the cleaned text, such as "42" where "0042" was typed.
    ''' </summary>
    Private Sub txtAQ3ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase3Box.GotFocus
        lblABFCFS_Title.Text = "AB-Phase 3"
        ValueChanged(AbPhase3Box)
    End Sub

    ''' <summary>
    ''' TextChanged fires on every keystroke and also when Text is set from code, including the
    ''' Leave cleanup. ValueChanged therefore sees partial input, such as an empty box while the
    ''' user is retyping.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase0Box.TextChanged
        ' The argument is the named box rather than sender, so the Handles clause and the argument
        ' must name the same control. If they differed, typing in one box would refresh another
        ' channel.
        ValueChanged(AbPhase0Box)
    End Sub

    Private Sub txtAQ1ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase1Box.TextChanged
        ' When the designer gives the box initial text, assigning it raises TextChanged too, so
        ' ValueChanged can run before the user has typed anything.
        ValueChanged(AbPhase1Box)
    End Sub

    Private Sub txtAQ2ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase2Box.TextChanged
        ValueChanged(AbPhase2Box)
    End Sub

    Private Sub txtAQ3ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbPhase3Box.TextChanged
        ' With the Leave cleanup, "0042" becomes "42" and raises this handler once more, while
        ' "42" stays "42" and raises nothing, since TextBox signals only a real change of text.
        ValueChanged(AbPhase3Box)
    End Sub

    ''' <summary>
    ''' Only backspace (code 8) and the digits 0 to 9 (codes 48 to 57) get through. Every other
    ''' typed character is replaced by ChrW(0), which the box does not insert. Minus signs and
    ''' decimal points are rejected too, so only whole non-negative numbers can be typed.
    ''' </summary>
    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        ' Keys such as Delete and the arrows raise no KeyPress, so they keep working even though
        ' the test names only backspace. Typing "a" gives code 97, above 57, so invalid becomes 1
        ' and the key is dropped.
        Dim invalid As Integer
        ' OrElse binds more loosely than AndAlso, so this reads as backspace, or a code of at
        ' least 48 and at most 57.
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        ' Text that arrives without typing, such as a paste from the context menu, never passes
        ' through here. Only the Leave handler's Val call reduces that text to a number.
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Even with only digits allowed, Val still produces a Double. A long run such as
    ''' "12345678901234567890" becomes "1.23456789012346E+19" when the box is left, and "007"
    ''' becomes "7".
    ''' </summary>
    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        ' Val skips blanks and accepts a sign, a decimal point, an exponent and &H or &O prefixes,
        ' so pasted text can leave here as a value that typing could never produce: "12 34"
        ' becomes "1234", "-4" stays "-4", "1e3" becomes "1000" and "&H1F" becomes "31".
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The filter is repeated word for word in each box's handler, so any change to the accepted
    ''' keys has to be made in every copy, or the boxes will accept different input.
    ''' </summary>
    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        Dim invalid As Integer
        ' Typing "7" gives code 55, inside 48 to 57, so invalid is 0 and the key stays. Typing "-"
        ' gives 45, which is neither 8 nor in range, so it is blocked.
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        ' The cleanup depends on focus moving to another control on the form. While focus stays in
        ' the box, its text is still exactly what was typed or pasted.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2POAO.KeyPress
        Dim invalid As Integer
        ' Ctrl+Backspace arrives as code 127 and is blocked, so it inserts nothing, while plain
        ' backspace, code 8, passes and deletes one character.
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ2POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2POAO.Leave
        ' Assigning the Double to Text relies on a late-bound conversion to String. Clean input
        ' such as "42" is written back as the same text.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3POAO.KeyPress
        Dim invalid As Integer
        ' A space, code 32, is blocked while typing. Val skips blanks in any case, so spaces that
        ' arrive by paste are dropped on Leave rather than kept.
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ3POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3POAO.Leave
        ' Val returns 3.5 for a pasted "3.5", so after Leave the box can hold a fraction even
        ' though a decimal point cannot be typed.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4POAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ4POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4POAO.Leave
        ' Leave runs even when the text was not edited, so tabbing through a box holding "0010"
        ' rewrites it to "10".
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5POAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ5POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ6POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6POAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ6POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ7POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7POAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ7POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7POAO.Leave
        ' Digit strings longer than a Double can hold exactly lose their last digits:
        ' "12345678901234567891" and "12345678901234567890" both leave as the same text.
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The eight PAPOAO boxes 0 to 7 use the same digit filter and the same Val cleanup on Leave as
    ''' the POAO boxes above.
    ''' </summary>
    Private Sub txtAQ0PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ0PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PAPOAO.Leave
        ' Because Leave writes the Val result back, reading this box after focus has moved on
        ' gives a plain number string. Reading it while the user is typing may give raw pasted
        ' text.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ1PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ2PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ3PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PAPOAO.Leave
        ' A pasted "&O17" leaves as "15", since Val reads &O as an octal prefix.
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ4PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ5PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ6PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ6PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ7PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7PAPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ7PAPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The PF boxes repeat the same filter and cleanup. Channels 0 to 5 are the PfPoaoBox fields,
    ''' while channels 6 and 7 are handled through txtAQ6PFPOAO and txtAQ7PFPOAO.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox0.KeyPress
        ' PfPoaoBox0 to PfPoaoBox5 also have GotFocus handlers below, so focusing one updates
        ' lblPFPOAO_Title and calls ValueChanged before any typing reaches this filter.
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ0PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox0.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox1.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ1PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox1.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox2.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ2PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox2.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox3.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ3PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox3.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox4.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ4PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox4.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PfPoaoBox5.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ5PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox5.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ6PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6PFPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ6PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ7PFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7PFPOAO.KeyPress
        Dim invalid As Integer
        If Asc(e.KeyChar) = 8 OrElse Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57 Then invalid = 0 Else invalid = 1
        If invalid <> 0 Then e.KeyChar = ChrW(0)
    End Sub

    Private Sub txtAQ7PFPOAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PFPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The PF heading is "AQ" followed by the box index, so focusing PfPoaoBox3 shows "AQ3".
    ''' </summary>
    Private Sub txtAQ0PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox0.GotFocus
        ' When the box gets focus after an earlier Leave, ValueChanged receives text that Val has
        ' already cleaned, so a value typed as "0005" arrives as "5".
        lblPFPOAO_Title.Text = "AQ0"
        ValueChanged(PfPoaoBox0)
    End Sub

    Private Sub txtAQ1PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox1.GotFocus
        lblPFPOAO_Title.Text = "AQ1"
        ' lblPFPOAO_Title is a separate label from lblABFCFS_Title, so moving between a PF box and
        ' an AB-phase box changes only the heading of the group that gains focus.
        ValueChanged(PfPoaoBox1)
    End Sub

    Private Sub txtAQ2PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox2.GotFocus
        lblPFPOAO_Title.Text = "AQ2"
        ValueChanged(PfPoaoBox2)
    End Sub

    Private Sub txtAQ3PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox3.GotFocus
        lblPFPOAO_Title.Text = "AQ3"
        ValueChanged(PfPoaoBox3)
    End Sub

    Private Sub txtAQ4PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox4.GotFocus
        lblPFPOAO_Title.Text = "AQ4"
        ValueChanged(PfPoaoBox4)
    End Sub

    Private Sub txtAQ5PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox5.GotFocus
        lblPFPOAO_Title.Text = "AQ5"
        ' Like the AB-phase handlers, each of these sets the label before calling ValueChanged, so
        ' ValueChanged finds the PF heading already naming the channel.
        ValueChanged(PfPoaoBox5)
    End Sub

End Class
