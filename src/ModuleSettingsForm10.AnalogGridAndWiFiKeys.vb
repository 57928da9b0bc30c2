' Polls a device over Modbus function 03h and fills the analog-input grid, turning raw register
' hex into scaled integers and 32-bit floating-point values, then handles key input for the mode,
' Wi-Fi and IP fields. ReadGridAI runs eight reads in a fixed order. Each read goes through the
' TCP, RTU or ASCII helper chosen by _useTcp and g_sProtocol. Each read fills one even-numbered
' grid column across rows 0–3. Float columns are decoded by building a 32-character bit string and
' passing it to GetIEEE, which uses GetPow for powers of two. The keyboard handlers suppress
' characters so the combo boxes act as pick lists, and move focus between the IP octet boxes with
' the arrow keys.
Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    Private Sub ReadGridAI()
        Dim str As String
        Dim sHH As String
        Dim sHL As String
        Dim sLH As String
        Dim sLL As String
        Dim sByteLH As String
        Dim sByteHL As String
        Dim sPass As String
        Dim i As Integer
        Dim j As Integer

        ' When the global key equals its own name, no device reads are made and the grid is left
        ' untouched.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any error state other than "OK" blanks only the even columns (0, 2, …, 14), the ones
        ' this method writes, and skips polling.
        If g_strErrMessage <> "OK" Then
            With GridAI
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next j
                Next
            End With
            Exit Sub
        End If

        'AI
        Dim strReturn As String = ""

        ' Each read is guarded by TimerSearch.Enabled, so stopping the timer aborts the sequence
        ' between reads and leaves later columns holding their previous values.
        If TimerSearch.Enabled = False Then Exit Sub
        ' The log tag is characters 2–5 of the group box caption plus a suffix; only the first two
        ' reads set it, so the later reads still log under "Grid2".
        g_sLog = Mid(grpARModules.Text, 2, 4) + "Grid1"
        ' The transport is chosen per call: TCP if _useTcp, else RTU or ASCII by g_sProtocol; any
        ' other protocol string leaves strReturn empty and the method exits below.
        If _useTcp = True Then
            ' Arguments are station, starting register, register count and a flag; the reply is
            ' read as hex text, four characters per 16-bit register.
            strReturn = Modbus03H_TCP(g_iStation, 0, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 0, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 0, 4, False)
            End If
        End If

        ' An empty reply stops the whole poll, not just this column, so the columns after it keep
        ' stale values.
        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 4)
            ' Each register is read as unsigned hex, e.g. "00C8" becomes 200 in row 0, column 0.
            .Rows(0).Cells(0).Value = Val("&H" + str)
            str = Mid(strReturn, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" + str)
            str = Mid(strReturn, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" + str)
            str = Mid(strReturn, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" + str)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) + "Grid2"
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 96, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 96, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 96, 4, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 4)
            ' Registers 96–99 fill column 2 with the same plain hex conversion as column 0.
            .Rows(0).Cells(2).Value = Val("&H" + str)

            str = Mid(strReturn, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" + str)

            str = Mid(strReturn, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" + str)

            str = Mid(strReturn, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" + str)
        End With

        '2
        'BL

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 128, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 128, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 128, 4, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 4)
            ' Dividing by 100 gives two implied decimals; assigning the Double to a String formats
            ' it with the current culture, which is why the separator is looked up in
            ' g_sDecimalSeparator.
            str = Val("&H" + str) / 100
            ' A whole result gains a ".0"-style suffix so every cell shows a decimal part, e.g.
            ' "04B0" = 1200 becomes 12, then "12.0" with "." as separator; 1234 becomes "12.34"
            ' unchanged.
            If InStr(str, g_sDecimalSeparator) = 0 Then
                str = str & g_sDecimalSeparator & "0"
            End If
            .Rows(0).Cells(4).Value = str

            str = Mid(strReturn, 5, 4)
            str = Val("&H" + str) / 100
            If InStr(str, g_sDecimalSeparator) = 0 Then
                str = str & g_sDecimalSeparator & "0"
            End If
            .Rows(1).Cells(4).Value = str

            str = Mid(strReturn, 9, 4)
            str = Val("&H" + str) / 100
            If InStr(str, g_sDecimalSeparator) = 0 Then
                str = str & g_sDecimalSeparator & "0"
            End If
            .Rows(2).Cells(4).Value = str

            str = Mid(strReturn, 13, 4)
            str = Val("&H" + str) / 100
            If InStr(str, g_sDecimalSeparator) = 0 Then
                str = str & g_sDecimalSeparator & "0"
            End If

            .Rows(3).Cells(4).Value = str
        End With

        '3
        'WE
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 160, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 160, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 160, 4, False)
            End If
        End If


        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 4)
            ' Column 6 has one implied decimal and is stored as a number, not padded text, e.g.
            ' "0019" = 25 shows as 2.5.
            .Rows(0).Cells(6).Value = Val("&H" + str) / 10
            str = Mid(strReturn, 5, 4)
            .Rows(1).Cells(6).Value = Val("&H" + str) / 10
            str = Mid(strReturn, 9, 4)
            .Rows(2).Cells(6).Value = Val("&H" + str) / 10
            str = Mid(strReturn, 13, 4)
            .Rows(3).Cells(6).Value = Val("&H" + str) / 10
        End With


        '4
        'LM
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            ' From here each value spans two registers (eight hex characters), so eight registers
            ' give four floats per column.
            strReturn = Modbus03H_TCP(g_iStation, 608, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 608, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 608, 8, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 8)
            ' sHH is the first register's hex and sHL the second; both are expanded to
            ' 16-character bit strings before joining.
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)

            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            ' The second register supplies the high 16 bits here (word-swapped order). Registers
            ' 704 onward use first-register-high order instead, so the two blocks differ only in
            ' word order.
            sPass = GetIEEE(sHL + sHH)
            .Rows(0).Cells(8).Value = sPass

            str = Mid(strReturn, 9, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)

            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHL + sHH)
            .Rows(1).Cells(8).Value = sPass


            str = Mid(strReturn, 17, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)
            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHL + sHH)
            .Rows(2).Cells(8).Value = sPass

            str = Mid(strReturn, 25, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)

            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHL + sHH)
            .Rows(3).Cells(8).Value = sPass
        End With

        '5
        'HM
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 704, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 704, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 704, 8, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)

            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            ' First register high, second register low: the plain big-endian word order for this
            ' float block.
            sPass = GetIEEE(sHH + sHL)
            .Rows(0).Cells(10).Value = sPass

            str = Mid(strReturn, 9, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)

            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHH + sHL)
            .Rows(1).Cells(10).Value = sPass


            str = Mid(strReturn, 17, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)
            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHH + sHL)
            .Rows(2).Cells(10).Value = sPass

            str = Mid(strReturn, 25, 8)
            sHH = Mid(str, 1, 4)
            sHL = Mid(str, 5, 4)
            sHH = HexToBin(sHH)
            sHL = HexToBin(sHL)
            sPass = GetIEEE(sHH + sHL)
            .Rows(3).Cells(10).Value = sPass
        End With

        '6
        'LS
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 800, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 800, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 800, 8, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If

        With GridAI
            str = Mid(strReturn, 1, 8)
            ' Here each register is split into its two bytes so they can be swapped before
            ' decoding.
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            ' Bytes are swapped within each register while the register order is kept, e.g.
            ' "11223344" is decoded as the bits of "22114433".
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteLH + sByteHL)
            .Rows(0).Cells(12).Value = sPass


            str = Mid(strReturn, 9, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteLH + sByteHL)
            .Rows(1).Cells(12).Value = sPass


            str = Mid(strReturn, 17, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteLH + sByteHL)
            .Rows(2).Cells(12).Value = sPass

            str = Mid(strReturn, 25, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteLH + sByteHL)
            .Rows(3).Cells(12).Value = sPass
        End With

        '7
        'HS
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            strReturn = Modbus03H_TCP(g_iStation, 896, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                strReturn = Modbus03H_RTU(g_iStation, 896, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strReturn = Modbus03H_ASCII(g_iStation, 896, 8, False)
            End If
        End If

        If strReturn = "" Then
            Exit Sub
        End If
        With GridAI
            str = Mid(strReturn, 1, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            ' Unlike the block above, the two byte-swapped registers are also joined in reverse
            ' order, so "11223344" is decoded as the bits of "44332211".
            sPass = GetIEEE(sByteHL + sByteLH)
            .Rows(0).Cells(14).Value = sPass

            str = Mid(strReturn, 9, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteHL + sByteLH)
            .Rows(1).Cells(14).Value = sPass

            str = Mid(strReturn, 17, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteHL + sByteLH)
            .Rows(2).Cells(14).Value = sPass

            str = Mid(strReturn, 25, 8)
            sHH = Mid(str, 1, 2)
            sHL = Mid(str, 3, 2)
            sLH = Mid(str, 5, 2)
            sLL = Mid(str, 7, 2)
            sByteLH = HexToBin(sHL + sHH)
            sByteHL = HexToBin(sLL + sLH)
            sPass = GetIEEE(sByteHL + sByteLH)
            .Rows(3).Cells(14).Value = sPass
        End With
    End Sub

    ''' <summary>
    ''' Decodes a 32-character string of "0"/"1" as an IEEE 754 single: 1 sign bit, 8 exponent bits
    ''' with bias 127, and 23 mantissa bits with an implied leading 1.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim bSign As String
        Dim sExp As String
        Dim sMant As String

        Dim sExpH As String
        Dim sExpL As String

        Dim fMant As Single
        Dim fSgn As Single
        Dim iExp As Integer
        Dim i As Integer

        bSign = Mid(sPass, 1, 1)
        sExp = Mid(sPass, 2, 8)
        sMant = Mid(sPass, 10)

        ' The 8 exponent bits are converted as two hex nibbles and then to an integer, e.g.
        ' "10000000" → "8","0" → 128 → unbiased exponent 1.
        sExpH = BinToHex(Mid(sExp, 1, 4))
        sExpL = BinToHex(Mid(sExp, 5, 4))
        iExp = GetHexValue(sExpH + sExpL) - 127
        ' A stored exponent of zero (zero and subnormals) is returned as 0 without reading the
        ' mantissa.
        If iExp = -127 Then
            Return 0
        End If
        ' Mantissa bit i adds 2^-i, so bits "1000…" add 0.5 and "0100…" add 0.25.
        For i = 1 To Len(sMant)
            If Mid(sMant, i, 1) = 1 Then
                fMant = fMant + 1 / GetPow(2, CInt(i))
            End If
        Next
        ' Value = (1 + fraction) × 2^exponent, e.g. sign 0, exponent 128, mantissa "100…0" gives
        ' 1.5 × 2 = 3.
        fSgn = (1 + fMant) * GetPow(2, CLng(iExp))
        If CDbl(bSign) = 1 Then
            fSgn = fSgn * -1
        End If
        Dim arrFloat() As String
        Dim sFloat As String
        ' CStr uses the current culture, so the split below uses g_sDecimalSeparator rather than a
        ' fixed ".".
        sFloat = CStr(fSgn)
        If InStr(sFloat, g_sDecimalSeparator) > 0 Then
            arrFloat = Split(sFloat, g_sDecimalSeparator)
            ' Fractions longer than three characters are cut (not rounded) to three digits, while
            ' any exponent suffix is kept, e.g. "3.14159" → "3.141" and "1.23456E-05" →
            ' "1.234E-05".
            If Len(arrFloat(1)) > 3 Then
                ' Appending "E" makes InStr always succeed, so a fraction with no exponent gives i
                ' = length + 1 and Mid(arrFloat(1), i) returns "".
                i = InStr(arrFloat(1) & "E", "E")
                sFloat = arrFloat(0) + g_sDecimalSeparator + Mid(arrFloat(1), 1, Math.Min(3, i - 1)) + Mid(arrFloat(1), i)
            Else
                sFloat = arrFloat(0) + g_sDecimalSeparator + arrFloat(1)
            End If

        End If
        Return sFloat
    End Function



    ''' <summary>
    ''' Raises a to an integer power by repeated multiplication in Single precision; the negative
    ''' branch builds a^|b| and then inverts it.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim sPow As Single
        Dim i As Long
        Dim m As Long
        Dim n As Long
        Dim p As Long
        If b = 0 Then
            Return 1
        End If
        If b = 1 Then
            Return a
        End If
        ' sPow starts at a, so a positive exponent needs only b − 1 more multiplications, e.g.
        ' GetPow(2, 3) = 2·2·2 = 8.
        sPow = a
        If b > 0 Then
            n = b - 1
            For i = 1 To n
                sPow = sPow * a
            Next

        Else
            ' The loop from −1 down to b + 1 runs −b − 1 times, so GetPow(2, −3) forms 2³ = 8 and
            ' returns 0.125; for b = −1 it runs zero times and returns 1/a.
            p = b + 1
            For m = -1 To p Step -1
                sPow = sPow * a
            Next
            sPow = 1 / sPow
        End If
        Return sPow
    End Function

    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        ' Replacing every typed character with Chr(0) discards it, so the mode can only be changed
        ' by picking from the list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' Text changes made while the form is still loading are ignored; after that, the selected
        ' mode text is passed to SetLayout.
        If m_flgLoaded = False Then Exit Sub
        SetLayout(sender.Text)
    End Sub

    Private Sub chkEncryption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        ' The password hint tooltip is shown only while encryption is checked and cleared
        ' otherwise.
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked = True Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If
    End Sub

    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Spaces are dropped from the SSID; all other characters pass through.
        If e.KeyChar = " " Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = " " Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub cboChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        ' Channel, power and Wi-Fi protocol combos swallow all keystrokes, the same as cboMode,
        ' restricting them to list selection.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocolWiFi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        ' Right arrow with the caret at the end of the first octet moves to the start of the
        ' second, so the IP boxes behave like one field.
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If

    End Sub

    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        ' Left arrow at position 0 returns to the end of the first octet, and Right arrow at the
        ' end moves on to the third octet.
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub

End Class
