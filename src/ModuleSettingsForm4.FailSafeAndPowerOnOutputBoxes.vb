' Filters and normalises the numeric text boxes of the per-output setting groups on this settings
' form, with one small handler per box. Each KeyPress handler lets a key through or blanks it, and
' each Leave handler rewrites the box's text through Val so that a plain number is left, for
' example an empty box becoming "0". In the PFCFS and ABFCFS groups, focusing a box puts a name
' for it into that group's title label and calls ValueChanged. Each text change in those boxes
' calls ValueChanged too, so a Leave rewrite that alters the text runs it once more. Option Strict
' Off lets the Leave handlers read and write Text on sender, typed Object, through late binding,
' and lets the Double from Val be assigned to Text without a cast.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val reads only the leading numeric part of the text, and its Double result is turned back
    ''' into a string, so "007" becomes "7" and an empty box becomes "0"; since txtAQ3PFCFS also has
    ''' a TextChanged handler, either rewrite runs ValueChanged once more.
    ''' </summary>
    Private Sub txtAQ3PFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ3PFCFS.Leave
        ' Through Handles, sender is always txtAQ3PFCFS, so the late-bound Text read and write
        ' resolve to that text box at run time.
        sender.Text = Val(sender.Text)
    End Sub
    ''' <summary>
    ''' A key such as '.' (46) or '-' (45) falls outside 48 to 57 and is dropped, so decimal and
    ''' negative values cannot be typed into this box.
    ''' </summary>
    Private Sub txtAQ4PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PFCFS.KeyPress
        ' Asc gives the character code, so typing 7 yields 55, inside the digit range 48 to 57,
        ' while backspace arrives as 8; Or and And evaluate both sides here, which costs nothing
        ' since each side is a plain comparison.
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            ' Zero acts as the rejection flag for the test that follows.
            KeyAscii = 0
        End If
        ' Keeping the flag test apart from the accept test means widening the accepted keys only
        ' needs a change to the first condition.
        If KeyAscii = 0 Then
            ' Setting KeyChar to Chr(0) keeps the rejected key out of the box; accepted keys leave
            ' e.KeyChar as it was and are inserted normally.
            e.KeyChar = Chr(0)
        End If

    End Sub

    Private Sub txtAQ4PFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ4PFCFS.Leave
        ' txtAQ4PFCFS also has a TextChanged handler, so rewriting the text here runs
        ' ValueChanged again whenever the normalised text differs from what was typed, for example
        ' "05" becoming "5".
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Each accepted key that changes this box's text raises TextChanged, so typing 1 then 2 calls
    ''' ValueChanged twice, once when the text is "1" and once when it is "12".
    ''' </summary>
    Private Sub txtAQ5PFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PFCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Twenty typed 1s exceed what a Double holds exactly: Val returns about 1.11E+19, and writing
    ''' that Double back to Text gives exponent notation with a point, an E and a plus sign,
    ''' characters the KeyPress filter would have rejected.
    ''' </summary>
    Private Sub txtAQ5PFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ5PFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The PFCFS title label is shared by the six PFCFS boxes, so it names whichever one last got
    ''' focus; it is set before ValueChanged runs for the same box.
    ''' </summary>
    Private Sub txtAQ0PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ0"
        ' Calling ValueChanged on focus, not only on TextChanged, makes it run for a box just
        ' entered even when its text has not changed since the last call.
        ValueChanged(txtAQ0PFCFS)
    End Sub

    Private Sub txtAQ1PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ1"
        ValueChanged(txtAQ1PFCFS)
    End Sub

    Private Sub txtAQ2PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ2"
        ValueChanged(txtAQ2PFCFS)
    End Sub

    Private Sub txtAQ3PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ3"
        ValueChanged(txtAQ3PFCFS)
    End Sub

    Private Sub txtAQ4PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ4"
        ValueChanged(txtAQ4PFCFS)
    End Sub

    Private Sub txtAQ5PFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PFCFS.GotFocus
        lblPFCFS_Title.Text = "AQ5"
        ValueChanged(txtAQ5PFCFS)
    End Sub

    ''' <summary>
    ''' TextChanged fires on each edit and also whenever code assigns a different Text, including
    ''' the Leave rewrite, so ValueChanged can run for this box before the user has typed anything.
    ''' </summary>
    Private Sub txtAQ0PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0PFCFS.TextChanged
        ValueChanged(txtAQ0PFCFS)
    End Sub

    Private Sub txtAQ1PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1PFCFS.TextChanged
        ValueChanged(txtAQ1PFCFS)
    End Sub

    Private Sub txtAQ2PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2PFCFS.TextChanged
        ValueChanged(txtAQ2PFCFS)
    End Sub

    Private Sub txtAQ3PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ3PFCFS.TextChanged
        ValueChanged(txtAQ3PFCFS)
    End Sub

    Private Sub txtAQ4PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ4PFCFS.TextChanged
        ValueChanged(txtAQ4PFCFS)
    End Sub

    ''' <summary>
    ''' With the GotFocus handler, entering this box and typing one digit calls ValueChanged twice:
    ''' once on focus and once for the changed text.
    ''' </summary>
    Private Sub txtAQ5PFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ5PFCFS.TextChanged
        ValueChanged(txtAQ5PFCFS)
    End Sub

    ''' <summary>
    ''' Same digit-and-backspace filter as the PFCFS boxes, applied to the PRCFS group.
    ''' </summary>
    Private Sub txtAQ0PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PRCFS.KeyPress
        ' Unlike the PFCFS boxes, the PRCFS boxes get no ValueChanged call from these handlers;
        ' typing only filters keys and leaving only rewrites the text.
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Val stops at the first character it cannot read, so text that reached the box without
    ''' passing KeyPress is still cut back to a number, for example "12abc" becomes "12".
    ''' </summary>
    Private Sub txtAQ0PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PRCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ1PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PRCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ2PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PRCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ3PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ3PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PRCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' An empty PRCFS box is left holding "0", never blank, because Val of an empty string is 0.
    ''' </summary>
    Private Sub txtAQ4PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ4PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PRCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PRCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ5PRCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ5PRCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The ABACFS handlers cover AQ0 to AQ2 with the same filter as the other groups; like PRCFS,
    ''' they do nothing beyond the filter and the Val rewrite.
    ''' </summary>
    Private Sub txtAQ0ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABACFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ0ABACFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0ABACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABACFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ1ABACFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1ABACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABACFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABACFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ2ABACFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2ABACFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The ABFCFS boxes share this filter but, unlike ABACFS, also have GotFocus and TextChanged
    ''' handlers that call ValueChanged.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABFCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Because txtAQ0ABFCFS has a TextChanged handler, leaving it empty turns the text into "0" and
    ''' so calls ValueChanged once more, while leaving "5" unchanged raises no event.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0ABFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABFCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ1ABFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1ABFCFS.Leave

        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABFCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABFCFS.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtAQ2ABFCFS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2ABFCFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The ABFCFS title reads "AB-Phase" plus an index rather than the box's own name, so the index
    ''' in each string has to match the box whose handler sets it.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABFCFS.GotFocus
        lblABFCFS_Title.Text = "AB-Phase 0"
        ValueChanged(txtAQ0ABFCFS)
    End Sub

    Private Sub txtAQ1ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABFCFS.GotFocus
        lblABFCFS_Title.Text = "AB-Phase 1"
        ValueChanged(txtAQ1ABFCFS)
    End Sub

    Private Sub txtAQ2ABFCFS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABFCFS.GotFocus
        lblABFCFS_Title.Text = "AB-Phase 2"
        ValueChanged(txtAQ2ABFCFS)
    End Sub

    ''' <summary>
    ''' Runs ValueChanged for each edit of this box and for the Leave rewrite, in the same way as
    ''' the PFCFS TextChanged handlers.
    ''' </summary>
    Private Sub txtAQ0ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0ABFCFS.TextChanged
        ValueChanged(txtAQ0ABFCFS)
    End Sub

    Private Sub txtAQ1ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1ABFCFS.TextChanged
        ValueChanged(txtAQ1ABFCFS)
    End Sub

    Private Sub txtAQ2ABFCFS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ2ABFCFS.TextChanged
        ValueChanged(txtAQ2ABFCFS)
    End Sub


    ''' <summary>
    ''' The POAO group, AQ0 to AQ5, uses the same filter, and none of its handlers here call
    ''' ValueChanged.
    ''' </summary>
    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    ''' <summary>
    ''' Only normalises the text; with no TextChanged handler on this box, the rewrite has no
    ''' further effect within these handlers.
    ''' </summary>
    Private Sub txtAQ0POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)

    End Sub
    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    Private Sub txtAQ1POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ2POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub
    Private Sub txtAQ2POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ3POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub
    Private Sub txtAQ3POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ3POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ4POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub
    Private Sub txtAQ4POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ4POAO.Leave
        ' Leading zeros vanish here: "0040" becomes "40", so the box does not keep the exact
        ' digits typed when they start with 0.
        sender.Text = Val(sender.Text)
    End Sub
    Private Sub txtAQ5POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5POAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub
    Private Sub txtAQ5POAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ5POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The PAPOAO handlers cover AQ0 to AQ2; as in each group, a rejected key is turned into Chr(0)
    ''' rather than having e.Handled set.
    ''' </summary>
    Private Sub txtAQ0PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PAPOAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub

    Private Sub txtAQ0PAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PAPOAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If


    End Sub

    Private Sub txtAQ1PAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PAPOAO.KeyPress
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Action :   Key press check
        ' Allows :   Backspace and numeric inputs only
        If KeyAscii = 8 Or (KeyAscii >= 48 And KeyAscii <= 57) Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' As in each Leave handler, no range or upper limit is applied, so "99999" stays "99999" and
    ''' only the Val rewrite changes the text.
    ''' </summary>
    Private Sub txtAQ2PAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2PAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

End Class
