' Wires the channel text boxes of the analog output form to a small set of shared behaviours.
' Focus and text changes on the PfPoao boxes, txtAQ6PFPOAO/txtAQ7PFPOAO and the AB value boxes all
' pass the box to ValueChanged, and the focus handlers first set a title label naming the channel.
' The PRPOAO, ABAPOAO and AB value boxes accept only digits and backspace while typing, and their
' text is rewritten through Val when focus leaves. A restore button clears the serial buffers when
' not on Ethernet, rereads settings through ReadCFS, runs SettingParams and reports success in a
' message box.
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System.Management
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

#Region "Event Handles"

    ''' <summary>
    ''' The title label is set before ValueChanged runs, so the label already names the focused
    ''' channel. Within this file, only AQ6 and AQ7 set lblPFPOAO_Title on focus.
    ''' </summary>
    Private Sub txtAQ6PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ6" : ValueChanged(txtAQ6PFPOAO)
    End Sub

    Private Sub txtAQ7PFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PFPOAO.GotFocus
        lblPFPOAO_Title.Text = "AQ7" : ValueChanged(txtAQ7PFPOAO)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides which control raises this event; here it is
    ''' PfPoaoBox0. ValueChanged runs on every edit, including typed keys and code that assigns a
    ''' different Text.
    ''' </summary>
    Private Sub txtAQ0PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox0.TextChanged
        ValueChanged(PfPoaoBox0)
    End Sub

    Private Sub txtAQ1PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox1.TextChanged
        ValueChanged(PfPoaoBox1)
    End Sub

    Private Sub txtAQ2PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox2.TextChanged
        ValueChanged(PfPoaoBox2)
    End Sub

    Private Sub txtAQ3PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox3.TextChanged
        ValueChanged(PfPoaoBox3)
    End Sub

    Private Sub txtAQ4PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox4.TextChanged
        ValueChanged(PfPoaoBox4)
    End Sub

    Private Sub txtAQ5PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfPoaoBox5.TextChanged
        ValueChanged(PfPoaoBox5)
    End Sub
    ''' <summary>
    ''' AQ6 and AQ7 raise ValueChanged on both GotFocus and TextChanged, so focusing and then typing
    ''' calls it once for the focus and again for each change.
    ''' </summary>
    Private Sub txtAQ6PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ6PFPOAO.TextChanged
        ValueChanged(txtAQ6PFPOAO)
    End Sub

    Private Sub txtAQ7PFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ7PFPOAO.TextChanged
        ValueChanged(txtAQ7PFPOAO)
    End Sub

    ''' <summary>
    ''' Asc 8 is backspace and always passes. Any other character outside 48–57 ('0' to '9') is
    ''' replaced by ChrW(0), which cancels the keystroke. Minus signs, decimal points, letters and
    ''' other control keys such as Enter are therefore rejected.
    ''' </summary>
    Private Sub txtAQ0PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' sender is typed Object, so Text is accessed late-bound. Val reads the leading number and
    ''' returns a Double, which is converted back to a string. For example, "" becomes "0" and
    ''' "0123" becomes "123". A 20-digit entry exceeds what a Double shows exactly, so it comes back
    ''' in exponent form such as "1.23456789012346E+19".
    ''' </summary>
    Private Sub txtAQ0PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Same digits-and-backspace filter as channel AQ0; each PRPOAO box has its own copy of the
    ''' handler.
    ''' </summary>
    Private Sub txtAQ1PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ3PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ3PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ4PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ4PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ4PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ4PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ5PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ5PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every Leave handler in this file performs the same Val normalisation, so an empty box is
    ''' left holding "0" rather than an empty string.
    ''' </summary>
    Private Sub txtAQ5PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ5PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ6PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ6PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ6PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ6PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ7PRPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ7PRPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ7PRPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ7PRPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The ABAPOAO boxes use the same keystroke filter and Leave normalisation as the PRPOAO boxes,
    ''' covering channels 0 to 3.
    ''' </summary>
    Private Sub txtAQ0ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ0ABAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ0ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1ABAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ1ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ2ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2ABAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ2ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3ABAPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ3ABAPOAO.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ3ABAPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAQ3ABAPOAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The AB value boxes combine all four behaviours: a digit filter, Val on Leave, a title and
    ''' ValueChanged on focus, and ValueChanged on every text change.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbValueBox0.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Val changes the text, for example "007" to "7", the assignment raises TextChanged, so
    ''' ValueChanged runs again with the normalised value. When the text is unchanged, no
    ''' TextChanged follows.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbValueBox0.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbValueBox1.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1ABFPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbValueBox1.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ2ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbValueBox2.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ2ABFPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbValueBox2.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ3ABFPOAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AbValueBox3.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    Private Sub txtAQ3ABFPOAO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbValueBox3.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' The label shows "AB-Phase n" for the focused box, where n matches the box index, and
    ''' ValueChanged then refreshes using that box.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox0.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 0" : ValueChanged(AbValueBox0)
    End Sub

    Private Sub txtAQ1ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox1.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 1" : ValueChanged(AbValueBox1)
    End Sub

    Private Sub txtAQ2ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox2.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 2" : ValueChanged(AbValueBox2)
    End Sub

    Private Sub txtAQ3ABFPOAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox3.GotFocus
        lblABFPOAO_Title.Text = "AB-Phase 3" : ValueChanged(AbValueBox3)
    End Sub

    ''' <summary>
    ''' Runs for typed edits and for the Val rewrite on Leave, so the same box can reach
    ''' ValueChanged several times in one edit.
    ''' </summary>
    Private Sub txtAQ0ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox0.TextChanged
        ValueChanged(AbValueBox0)
    End Sub

    Private Sub txtAQ1ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox1.TextChanged
        ValueChanged(AbValueBox1)
    End Sub

    Private Sub txtAQ2ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox2.TextChanged
        ValueChanged(AbValueBox2)
    End Sub

    Private Sub txtAQ3ABFPOAO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbValueBox3.TextChanged
        ValueChanged(AbValueBox3)
    End Sub

    ''' <summary>
    ''' bReadResult starts False, and stays False if ReadCFS raises an error, because the assignment
    ''' never completes under Resume Next.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim bReadResult As Boolean
        ' When CommandButtonPreHandle returns False, the click does nothing, and SettingParams is
        ' not called.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' Resume Next stays active for the rest of the procedure. Errors from the buffer discards,
        ' ReadCFS, SettingParams or MsgBox are therefore skipped rather than raised, and Err is
        ' inspected only after the discards.
        On Error Resume Next
        ' Buffers are cleared only on the serial path, so stale bytes cannot mix with the ReadCFS
        ' reply; the Ethernet path goes straight to the read.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' A nonzero Err after the discards is treated as a lost COM port. The message combines
            ' the port number with the disconnected text before ComIsDisconnected is called. This
            ' exit returns before SettingParams, which the normal path calls.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' The result is stored first so that SettingParams runs after the read whether it
        ' succeeded or failed; only the success message depends on the result.
        bReadResult = ReadCFS(True)
        SettingParams(TimerSearch)

        If bReadResult = False Then
            Exit Sub
        End If

        ' The text comes from language string "0512" with ten spaces appended, shown under the
        ' caption "ATC"; it appears only after a successful ReadCFS.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")

    End Sub

#End Region

End Class
