' Reads analog input values from a Modbus device into GridAI3 and handles keys and focus for the
' Wi-Fi settings controls on this form. ReadGridAI3 sends one function-03H read per chip block
' over TCP, RTU or ASCII. It cuts each hex reply into four 8-character groups and reorders their
' bytes into a bit string. GetIEEE decodes that string as an IEEE 754 single-precision value with
' the help of GetPow and returns text trimmed to three decimals. The reads depend on
' g_sGartatiaKey, g_strErrMessage, _useTcp, g_sProtocol, g_iStation and g_sDecimalSeparator, and
' they stop as soon as TimerSearch is disabled. The remaining handlers overwrite typed characters
' in the combo boxes, drop spaces from the SSID and password, update the password tooltip, and let
' the arrow keys move between the four IP address boxes.
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the even-numbered columns of GridAI3 (0, 2, 4, 6, 8, 10) for six chips read one after
    ''' another, with one decoded float per row from 0 to 3. Each chip block runs the same steps:
    ''' check TimerSearch, send the read for the active protocol, stop on an empty reply, then
    ''' decode the four 8-character groups. An early exit leaves the columns not yet reached holding
    ''' their previous contents.
    ''' </summary>
    Private Sub ReadGridAI3()
        Dim sBin, sHex, sIEEE, sIEEEBin As String
        Dim sPass As String
        Dim i, j As Integer

        '==============================================================
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub               'check if power key on
        ' On a communication error every even-numbered column is blanked across all rows, matching
        ' the columns filled below, and the method returns before sending any request;
        ' odd-numbered columns are left as they are.
        If g_strErrMessage <> "OK" Then                         'check if communication error
            With GridAI3
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        End If
        '==============================================================

        'AI chip1 : 0-7
        sPass = ""
        ' Checked before every chip's request, not once at the top, so disabling TimerSearch
        ' part-way through stops the remaining requests while the chips already decoded keep their
        ' new values.
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        ' _useTcp takes priority over g_sProtocol. If it is False and g_sProtocol is neither "RTU"
        ' nor "ASCII", no request is sent, sPass stays empty from the reset above, and the check
        ' below ends the method.
        If _useTcp = True Then
            ' Asks station g_iStation for 8 registers starting at 800 (1 * 8). The reply is
            ' handled as a hex string: 8 registers give 32 hex characters, read below as four
            ' 8-character groups at positions 1, 9, 17 and 25, each holding one float.
            sPass = Modbus03H_TCP(g_iStation, 800, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800, 1 * 8, False)
            End If
        End If
        ' An empty reply counts as a failed read; the grid keeps whatever it showed before for
        ' this and all later chips.
        If sPass = "" Then Exit Sub
        With GridAI3
            'Go to the first chip
            'float1 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            ' Each group holds bytes B1 B2 B3 B4 as two-character pairs; sBin gets B2 B1 and
            ' sIEEEBin gets B4 B3, swapping the bytes inside each register. For chips 1 to 3 the
            ' first register's bits go first. Example: group "00400000" gives sBin from "4000" and
            ' sIEEEBin from "0000", so GetIEEE sees 0x40000000 and returns "2".
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            ' Chip 1's floats go to column 0, with float n of the reply in row n - 1.
            .Rows(0).Cells(0).Value = sIEEE
            '-------------------------------------------
            'float1 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(1).Cells(0).Value = sIEEE
            '-------------------------------------------
            'float1 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(2).Cells(0).Value = sIEEE
            '-------------------------------------------
            'float1 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(3).Cells(0).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================

        'AI chip2 : 8-15
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        If _useTcp = True Then
            ' Each chip block starts 32 registers after the previous one (800 + k * 32), so chip 2
            ' starts at 832 even though only 8 registers are read from each block.
            sPass = Modbus03H_TCP(g_iStation, 800 + 1 * 32, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800 + 1 * 32, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800 + 1 * 32, 1 * 8, False)
            End If
        End If
        If sPass = "" Then Exit Sub

        With GridAI3
            'float2 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            ' Chip 2 fills column 2; the column is always twice the chip index counted from zero.
            .Rows(0).Cells(2).Value = sIEEE
            '-------------------------------------------
            'float2 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(1).Cells(2).Value = sIEEE
            '-------------------------------------------
            'float2 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(2).Cells(2).Value = sIEEE
            '-------------------------------------------
            'float2 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(3).Cells(2).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================

        'AI chip3 : 16-23
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        If _useTcp = True Then
            ' Chip 3 reads from register 864 (800 + 2 * 32) and still joins the registers in the
            ' chip 1 order.
            sPass = Modbus03H_TCP(g_iStation, 800 + 2 * 32, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800 + 2 * 32, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800 + 2 * 32, 1 * 8, False)
            End If
        End If
        If sPass = "" Then Exit Sub
        With GridAI3
            'float3 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(0).Cells(4).Value = sIEEE
            '-------------------------------------------
            'float3 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(1).Cells(4).Value = sIEEE
            '-------------------------------------------
            'float3 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(2).Cells(4).Value = sIEEE
            '-------------------------------------------
            'float3 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sBin & sIEEEBin)
            .Rows(3).Cells(4).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================

        'AI chip4 : 24-31
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        If _useTcp = True Then
            sPass = Modbus03H_TCP(g_iStation, 800 + 3 * 32, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800 + 3 * 32, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800 + 3 * 32, 1 * 8, False)
            End If
        End If
        If sPass = "" Then Exit Sub

        With GridAI3
            'float4 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            ' From chip 4 on, the two register halves are joined in the opposite order, B4 B3 B2
            ' B1, so the second register supplies the sign and exponent. The same group "00400000"
            ' now gives 0x00004000, whose exponent field is zero, so GetIEEE returns "0"; the
            ' group "00004040" gives 0x40400000 and returns "3".
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            ' Chip 4 fills column 6.
            .Rows(0).Cells(6).Value = sIEEE
            '-------------------------------------------
            'float4 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(1).Cells(6).Value = sIEEE
            '-------------------------------------------
            'float4 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(2).Cells(6).Value = sIEEE
            '-------------------------------------------
            'float4 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(3).Cells(6).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================

        'AI chip5 : 32-39
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        If _useTcp = True Then
            ' Chip 5 reads from register 928 (800 + 4 * 32) and uses the same reversed register
            ' order as chip 4.
            sPass = Modbus03H_TCP(g_iStation, 800 + 4 * 32, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800 + 4 * 32, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800 + 4 * 32, 1 * 8, False)
            End If
        End If
        If sPass = "" Then Exit Sub

        With GridAI3
            'float5 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            ' Chip 5 fills column 8.
            .Rows(0).Cells(8).Value = sIEEE
            '-------------------------------------------
            'float5 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(1).Cells(8).Value = sIEEE
            '-------------------------------------------
            'float5 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(2).Cells(8).Value = sIEEE
            '-------------------------------------------
            'float5 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(3).Cells(8).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================

        'AI chip6 : 40-47
        If TimerSearch.Enabled = False Then Exit Sub           'after timer disable, exit, prevent race condition
        If _useTcp = True Then
            ' Chip 6 starts at register 960 (800 + 5 * 32); it is the last block read, so column
            ' 10 is the last column this method writes.
            sPass = Modbus03H_TCP(g_iStation, 800 + 5 * 32, 1 * 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sPass = Modbus03H_RTU(g_iStation, 800 + 5 * 32, 1 * 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sPass = Modbus03H_ASCII(g_iStation, 800 + 5 * 32, 1 * 8, False)
            End If
        End If
        If sPass = "" Then Exit Sub
        With GridAI3
            'float6 ch0
            sHex = Mid(sPass, 1, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(0).Cells(10).Value = sIEEE
            '-------------------------------------------
            'float6 ch1
            sHex = Mid(sPass, 9, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(1).Cells(10).Value = sIEEE
            '-------------------------------------------
            'float6 ch2
            sHex = Mid(sPass, 17, 8)
            '========================================================

            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(2).Cells(10).Value = sIEEE
            '-------------------------------------------
            'float6 ch3
            sHex = Mid(sPass, 25, 8)
            '========================================================
            sBin = HexToBin(Mid(sHex, 3, 2) & Mid(sHex, 1, 2))
            sIEEEBin = HexToBin(Mid(sHex, 7, 2) & Mid(sHex, 5, 2))
            sIEEE = GetIEEE(sIEEEBin & sBin)
            .Rows(3).Cells(10).Value = sIEEE
            '-------------------------------------------
        End With
        '==============================================================
    End Sub
    ''' <summary>
    ''' Decodes a string of "0" and "1" characters laid out as IEEE 754 single precision: one sign
    ''' bit, eight exponent bits, and mantissa bits from position 10 to the end. It rebuilds the
    ''' value as (1 + fraction) * 2 ^ (exponent - 127) in Single arithmetic and returns it as text
    ''' with at most three decimals.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim F As Single
        Dim a As Single
        Dim b As Integer
        Dim i As Integer
        Dim sSign, sExp, sMnt, sHex As String
        Dim w() As String

        'sSign   : 1 bit, 1 is for negative, 0 is for positive
        'sExp    : 8 bits, the Header offset by 127
        'sMnt : 23 bits
        sSign = Mid(sPass, 1, 1)
        sExp = Mid(sPass, 2, 8)
        ' Mid without a length takes everything from position 10, so a longer input adds fraction
        ' bits and a shorter one has fewer; only the first 9 positions have a fixed meaning.
        sMnt = Mid(sPass, 10)

        ' The exponent bits are turned into two hex digits, one per nibble, and the value of that
        ' hex, less the bias 127, becomes b. Example: "10000000" becomes "80", which is 128, so b
        ' = 1.
        sHex = BinToHex(Mid(sExp, 1, 4))
        sHex = sHex & BinToHex(Mid(sExp, 5, 4))

        'An exponent field of 0 is treated as zero
        b = GetHexValue(sHex) - 127
        ' b = -127 means an all-zero exponent field. Whatever the sign and mantissa bits are, the
        ' result is "0", so negative zero and very small unnormalised values also show as 0; the
        ' integer 0 is converted to the String return type.
        If b = -127 Then
            GetIEEE = 0
            Exit Function
        End If

        'Calculate Fraction F
        For i = 1 To Len(sMnt)
            ' Mid returns a one-character String, and comparing it with the number 1 relies on
            ' VB's implicit conversion. Mantissa bit i is worth 2 ^ -i, so bits "0100..." give F =
            ' 0.25 and "1100..." give F = 0.75.
            If Mid(sMnt, i, 1) = 1 Then
                F = F + 1 / GetPow(2, i)
            End If
        Next i

        'Calculate Mantissa M = 1 + F
        'Calculate Value
        'Value = -1 ** s * 2 ** E * M
        a = (1 + F) * GetPow(2, b)
        ' Example: sign "1", exponent "01111111" (b = 0) and mantissa "0100..." give F = 0.25 and
        ' a = 1.25 * 2 ^ 0 = 1.25, and the sign bit then makes it -1.25.
        If sSign = 1 Then a = a * -1

        ' CStr formats with the current culture, so the trimming below relies on
        ' g_sDecimalSeparator matching the separator CStr writes; if it does not, the text is
        ' returned untrimmed.
        GetIEEE = CStr(a)

        'The decimal of the Float Value should not be more than 3 digits
        'Because if the float value is appear in the HIM, it will easy to see
        If InStr(GetIEEE, g_sDecimalSeparator) > 0 AndAlso InStr(GetIEEE, "E") = 0 Then
            ' Only plain decimal text is trimmed; results in exponent notation (containing "E")
            ' keep all their digits. Extra decimals are cut, not rounded: with "." as the
            ' separator, "3.14159" becomes "3.141" and "-2.9999" becomes "-2.999". Values with
            ' three or fewer decimals are rebuilt unchanged.
            w = Split(GetIEEE, g_sDecimalSeparator)
            If Len(w(1)) > 3 Then
                GetIEEE = w(0) & g_sDecimalSeparator & Mid(w(1), 1, 3)
            Else
                GetIEEE = w(0) & g_sDecimalSeparator & w(1)
            End If
        End If
    End Function
    ''' <summary>
    ''' Raises the whole number a to the whole power b by repeated multiplication in Single;
    ''' negative powers multiply up to a ^ |b| and then take the reciprocal. GetIEEE uses it for 2 ^
    ''' i, with i from 1 to the mantissa length, and for 2 ^ b, with b from -126 to 128.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim i As Long
        Dim c As Single

        If b = 0 Then
            GetPow = 1
            Exit Function
        End If
        If b = 1 Then
            GetPow = a
            Exit Function
        End If

        c = a
        If b > 0 Then
            ' Starting from c = a, the loop runs b - 1 times: b = 3 gives 2 * 2 * 2 = 8.
            For i = 1 To b - 1
                c = c * a
            Next i
        Else
            ' Counting down from -1 to b + 1 also runs |b| - 1 times: b = -3 runs for i = -1 and
            ' -2, giving c = 8 and a result of 0.125; b = -1 runs no times and returns 1 / 2 =
            ' 0.5.
            For i = -1 To b + 1 Step -1
                c = c * a
            Next i
            c = 1 / c
        End If
        GetPow = c

    End Function

    ''' <summary>
    ''' Overwrites the character of every key pressed in cboMode, whatever it was; cboChannel,
    ''' cboPower and cboProtocolWiFi get the same treatment below.
    ''' </summary>
    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' Text changes raised before m_flgLoaded is set are ignored, so SetLayout runs only once
        ' the flag is True. sender is Object, so sender.Text is resolved by late binding at run
        ' time.
        If m_flgLoaded = False Then Exit Sub
        SetLayout(sender.Text)
    End Sub
    ''' <summary>
    ''' Only a Click updates the tooltip; setting Checked from code does not raise Click, so the
    ''' tooltip is not changed in that case.
    ''' </summary>
    Private Sub chkEncryption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked = True Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If
    End Sub
    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Only the space character is replaced and every other key passes through; text pasted
        ' into the box does not go through KeyPress.
        If e.KeyChar = " " Then e.KeyChar = ""
    End Sub
    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Same rule as the SSID box: spaces typed into txtPassword are replaced and other
        ' characters are kept.
        If e.KeyChar = " " Then e.KeyChar = ""
    End Sub
    Private Sub cboChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboProtocolWiFi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' The four IP boxes form a chain. Right at the end of a box's text moves to the start of the
    ''' next box, and Left at position 0 moves to the end of the previous one. txtIP1 has no Left
    ''' step and txtIP4 no Right step, as they are the ends of the chain. Example: txtIP1 holding
    ''' "192" with the caret at 3 sends focus to txtIP2 at position 0.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                ' The caret is placed after the last character of txtIP1, so a further Left keeps
                ' moving backwards within that box.
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Last box in the chain: only Left is handled, moving back to the end of txtIP3.
    ''' </summary>
    Private Sub txtIP4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub
End Class
