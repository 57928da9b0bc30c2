' Converts a bit string in IEEE 754 single-precision layout into short decimal text, and makes
' three rows of four octet text boxes behave like dotted-address fields: IP address, subnet mask
' and gateway. GetIEEE splits the string into sign, exponent and mantissa, and calls GetPow for
' each power of two. The octet boxes share one set of rules: KeyPress lets only digits and
' Backspace through, and KeyDown moves between neighbouring boxes on the arrow keys. In the IP and
' mask rows, TextChanged also advances focus after three digits and Leave clamps values above 255.
' Automatic focus runs from the IP row to the mask row and then to the gateway row.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by every TextChanged handler of the IP and mask boxes, including changes made in
    ''' code such as the 255 clamp in the Leave handlers; nothing in this file sets it back to
    ''' False.
    ''' </summary>
    Private m_flgBypassScanIP As Boolean

#Region "converse form"
    ''' <summary>
    ''' Reads sPass as a sign bit, then eight exponent bits, then mantissa bits from the tenth
    ''' character on; each bit goes through CDbl, so a non-numeric character throws. Worked case:
    ''' "0" + "10000001" + "0100..." gives exponent 129 - 127 = 2 and mantissa fraction 0.25, so (1
    ''' + 0.25) * 2^2 = 5, returned as "5".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        ' Holds the running fractional part of the mantissa; like any Single local it starts at 0.
        Dim pi As Single
        Dim fNumber As Single
        Dim iExp As Integer
        Dim sIEEE As String
        Dim sSign As String
        Dim sExp As String
        Dim sLast As String
        Dim arrNumberAfter() As String
        Dim sNumber As String

        sSign = Mid(sPass, 1, 1)
        sExp = Mid(sPass, 2, 8)
        sLast = Mid(sPass, 10)
        'Exp --> 8 bit
        sIEEE = BinToHex(Mid(sExp, 1, 4))
        sIEEE += BinToHex(Mid(sExp, 5, 4))
        ' Subtracting 127 removes the single-precision exponent bias: a field of 127 means 2^0 and
        ' a field of 128 means 2^1.
        iExp = GetHexValue(sIEEE) - 127
        ' An all-zero exponent field, which holds zero or a subnormal value, is not decoded; the
        ' function returns 0 instead.
        If iExp = -127 Then
            'Non IEEE 754
            Return 0
        Else
            ' Mantissa bit i is worth 2^-i, so the bits "101" add 1/2 + 1/8 = 0.625.
            For i As Integer = 1 To Len(sLast)
                If CDbl(Mid(sLast, i, 1)) = 1 Then
                    pi += 1 / GetPow(2, i)
                End If
            Next i
            ' The implicit leading 1 is added before scaling by 2^iExp; GetPow also handles
            ' negative exponents, so an iExp of -1 halves the value.
            fNumber = (1 + pi) * GetPow(2, iExp)
            ' Only the sign character "1" negates; "0" leaves the magnitude positive.
            If CDbl(sSign) = 1 Then
                fNumber = -fNumber
            End If

            ' CStr formats with the current culture, so the split uses g_sDecimalSeparator rather
            ' than a fixed "."; text in exponent notation (containing "E") is left whole, because
            ' cutting it would drop the exponent.
            sNumber = CStr(fNumber)
            If InStr(sNumber, g_sDecimalSeparator) > 0 AndAlso InStr(sNumber, "E") = 0 Then
                arrNumberAfter = Split(sNumber, g_sDecimalSeparator)
                ' Fraction digits are cut, not rounded, to three: "3.14159" becomes "3.141", while
                ' "2.5" passes through unchanged.
                If Len(arrNumberAfter(1)) > 3 Then
                    sNumber = arrNumberAfter(0) & g_sDecimalSeparator & Mid(arrNumberAfter(1), 1, 3)
                Else
                    sNumber = arrNumberAfter(0) & g_sDecimalSeparator & arrNumberAfter(1)
                End If
            End If

            Return sNumber
        End If
    End Function
    ''' <summary>
    ''' Computes a^b by repeated multiplication in Single precision. GetPow(2, 3) gives 8; GetPow(2,
    ''' -2) builds 2*2 = 4 and returns 0.25; GetPow(2, -1) runs the loop zero times and returns 1/2.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim iNumber As Single

        ' Because b = 0 and b = 1 return early, the loops below only see b of 2 or more, or b
        ' below zero.
        If b = 0 Then
            Return 1
        End If
        If b = 1 Then
            Return a
        End If
        If b > 0 Then
            iNumber = a
            For i As Long = 1 To b - 1
                iNumber *= a
            Next i
        Else
            iNumber = a
            ' Counts from -1 down to b + 1, which is |b| - 1 passes, so iNumber reaches a^|b|
            ' before the reciprocal is taken.
            For i As Long = -1 To b + 1 Step -1
                iNumber *= a
            Next i
            iNumber = 1 / iNumber
        End If
        Return iNumber
    End Function

#End Region
    ''' <summary>
    ''' Overwriting every typed character means typing does not enter text into the protocol combo
    ''' box.
    ''' </summary>
    Private Sub cboProtocolEthernet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolEthernet.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Key code 39 is the Right arrow; with the caret after the last character it jumps to the
    ''' start of the next octet box. sender is used late-bound for Text and SelectionStart, which
    ''' relies on Option Strict Off.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Middle boxes handle both directions: Left (37) at caret position 0 goes to the end of the
    ''' previous box, and Right at the end of the text goes to the start of the next.
    ''' </summary>
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last IP box has no Right-arrow jump; its forward exit is the three-character advance in
    ''' txtIP4_TextChanged.
    ''' </summary>
    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ASCII 8 is Backspace and 48 to 57 are "0" to "9"; every other key has its KeyChar
    ''' overwritten, which keeps out dots and minus signs, so each box holds an unsigned whole
    ''' number.
    ''' </summary>
    Private Sub txtIP1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    Private Sub txtIP2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    Private Sub txtIP4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIP4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Val reads the leading digits, so "300" is clamped to "255", while an empty box reads as 0
    ''' and stays empty. The check runs only when focus leaves, so 999 can stand while the box has
    ''' focus. Setting the text here raises TextChanged.
    ''' </summary>
    Private Sub txtIP1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtIP2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtIP3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    Private Sub txtIP4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub
    ''' <summary>
    ''' Any edit raises m_flgBypassScanIP. Reaching three characters moves focus on, since no octet
    ''' needs more than three digits: typing "192" in txtIP1 jumps to txtIP2.
    ''' </summary>
    Private Sub txtIP1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP1.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP2.Focus()
        End If
    End Sub
    Private Sub txtIP2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP2.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP3.Focus()
        End If
    End Sub
    Private Sub txtIP3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP3.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtIP4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The last IP octet hands focus to the first mask box, continuing the order IP, mask, gateway.
    ''' </summary>
    Private Sub txtIP4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIP4.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The mask row repeats the IP arrow rules, starting with Right at end of text from txtMask1.
    ''' </summary>
    Private Sub txtMask1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask1.KeyDown
        If e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask2.Focus()
                txtMask2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask2.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtMask1.Focus()
                txtMask1.SelectionStart = Len(txtMask1.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask3.Focus()
                txtMask3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtMask3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask3.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtMask2.Focus()
                txtMask2.SelectionStart = Len(txtMask2.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtMask4.Focus()
                txtMask4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' txtMask4 handles only Left; Right at its end does nothing here.
    ''' </summary>
    Private Sub txtMask4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMask4.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtMask3.Focus()
                txtMask3.SelectionStart = Len(txtMask3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the IP boxes.
    ''' </summary>
    Private Sub txtMask1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtMask2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtMask3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtMask4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMask4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clamped on leaving like the IP octets, so 256 becomes "255".
    ''' </summary>
    Private Sub txtMask1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtMask2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtMask3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    Private Sub txtMask4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.Leave
        If Val(sender.Text) > 255 Then
            sender.Text = "255"
        End If
    End Sub

    ''' <summary>
    ''' Mask edits also set m_flgBypassScanIP, so the flag covers changes to either the address or
    ''' the mask.
    ''' </summary>
    Private Sub txtMask1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask1.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask2.Focus()
        End If
    End Sub

    Private Sub txtMask2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask2.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask3.Focus()
        End If
    End Sub

    Private Sub txtMask3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask3.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtMask4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A third digit in the last mask box sends focus on to the first gateway box.
    ''' </summary>
    Private Sub txtMask4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMask4.TextChanged
        m_flgBypassScanIP = True
        If Len(sender.Text) = 3 Then
            txtGway1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Gateway boxes use the same arrow navigation, with Right at end of text moving forward.
    ''' </summary>
    Private Sub txtGway1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway1.KeyDown
        If e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway2.Focus()
                txtGway2.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtGway2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway2.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtGway1.Focus()
                txtGway1.SelectionStart = Len(txtGway1.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway3.Focus()
                txtGway3.SelectionStart = 0
            End If
        End If
    End Sub

    Private Sub txtGway3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway3.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtGway2.Focus()
                txtGway2.SelectionStart = Len(txtGway2.Text)
            End If
        ElseIf e.KeyCode = 39 Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtGway4.Focus()
                txtGway4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left at position 0 returns to the end of txtGway3.
    ''' </summary>
    Private Sub txtGway4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGway4.KeyDown
        If e.KeyCode = 37 Then
            If sender.SelectionStart = 0 Then
                txtGway3.Focus()
                txtGway3.SelectionStart = Len(txtGway3.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gateway octets accept only digits and Backspace, as the other rows do.
    ''' </summary>
    Private Sub txtGway1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtGway2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtGway3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

    Private Sub txtGway4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGway4.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ""
            End If
        End If
    End Sub

End Class
