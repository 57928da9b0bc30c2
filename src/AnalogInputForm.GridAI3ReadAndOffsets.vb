' Polls a device for twenty-four floating-point values and shows them in GridAI3, filters
' keystrokes in four offset text boxes, and handles a button that re-reads miscellaneous settings.
' ReadGridAI3 makes six reads in turn through Modbus03H_RTU or Modbus03H_ASCII, chosen by
' g_sProtocol, and cuts each reply into four 8-character hex slices. Each slice has its bytes
' reordered, goes through HexToBin, and is decoded by GetIEEE, which uses GetPow, into text with
' at most three decimals. TimerSearch.Enabled is checked before every read. g_sDecimalSeparator is
' shared by GetIEEE's truncation and the key filters.
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    Private Sub ReadGridAI3()
        Dim strCode As String, strData As String, rtnValue As String
        Dim rtnWord0 As String, rtnWord1 As String, rtnStringHex As String, rtnStringByte0 As String, rtnStringByte1 As String

        'GartatiaKey
        If g_sGartatiaKey = "GartatiaKey" Then
            ' When the global key holds this literal, nothing is read and the grid keeps what it
            ' already shows.
            Exit Sub
        End If

        ' Any value of g_strErrMessage other than "OK" skips every read; instead every even column
        ' in every row is blanked, which covers columns 0 through 10, the ones written below.
        If g_strErrMessage <> "OK" Then
            For i As Integer = 0 To GridAI3.RowCount - 1
                For j As Integer = 0 To GridAI3.ColumnCount - 1
                    If j Mod 2 = 0 Then   '只清數值，不清單位
                        GridAI3.Rows(i).Cells(j).Value = ""
                    End If
                Next
            Next

        Else
            ' Starts empty so that a protocol other than "RTU" or "ASCII" leaves it blank, and the
            ' empty check after the read ends the method before any slicing.
            strCode = ""

            ' Checked again before each of the six reads; once the timer is disabled the remaining
            ' blocks are skipped, so columns already filled in this pass keep the new values while
            ' later columns keep older ones.
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' Reads at start address 800 with count 8 for station g_iStation; the code below
                ' consumes the first 32 characters of the reply, four values of 8 hex characters
                ' (32 bits) each.
                strCode = Modbus03H_RTU(g_iStation, 800, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 800, 8, False)
            End If

            ' An empty reply ends the whole method, so none of the later blocks is read in this
            ' pass either.
            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '800
                rtnValue = Mid(strCode, 1, 8)
                ' For a slice "AABBCCDD", rtnWord1 = "AA", rtnStringByte0 = "BB", rtnWord0 = "CC"
                ' and rtnStringByte1 = "DD"; follow these Mid offsets rather than the variable
                ' names when changing the order.
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                ' The two pairs inside each half are swapped: for "AABBCCDD", strData is built
                ' from "BBAA" and rtnStringHex from "DDCC".
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                ' In the first three blocks the halves stay in order, so GetIEEE sees the bytes BB
                ' AA DD CC of the "AABBCCDD" example; blocks four to six join them the other way
                ' round.
                rtnValue = GetIEEE(strData & rtnStringHex)
                ' Each block fills rows 0 to 3 of one column, the first slice of the reply going
                ' to row 0.
                .Rows(0).Cells(0).Value = rtnValue

                '801
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(1).Cells(0).Value = rtnValue

                '802
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(2).Cells(0).Value = rtnValue

                '803
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(3).Cells(0).Value = rtnValue
            End With

            '--------------------------------------------------------

            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' Start addresses step by 32 from 800: 800, 832, 864, 896, 928, 960.
                strCode = Modbus03H_RTU(g_iStation, 832, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 832, 8, False)
            End If

            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '816
                rtnValue = Mid(strCode, 1, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                ' The second reply fills column 2, and each later reply moves two columns to the
                ' right.
                .Rows(0).Cells(2).Value = rtnValue

                '817
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(1).Cells(2).Value = rtnValue

                '818
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(2).Cells(2).Value = rtnValue

                '819
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(3).Cells(2).Value = rtnValue
            End With

            '--------------------------------------------------------

            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' The third read, at 864, uses the same byte order as the first two and fills
                ' column 4.
                strCode = Modbus03H_RTU(g_iStation, 864, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 864, 8, False)
            End If

            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '832
                rtnValue = Mid(strCode, 1, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(0).Cells(4).Value = rtnValue

                '833
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(1).Cells(4).Value = rtnValue

                '834
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(2).Cells(4).Value = rtnValue

                '835
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(strData & rtnStringHex)
                .Rows(3).Cells(4).Value = rtnValue
            End With

            '----------------------------------------------------------------

            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' The fourth read, at 896, fills column 6.
                strCode = Modbus03H_RTU(g_iStation, 896, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 896, 8, False)
            End If

            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '848
                rtnValue = Mid(strCode, 1, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                ' From this block on the halves are swapped before decoding: for "AABBCCDD",
                ' GetIEEE sees DD CC BB AA, a full byte reversal, unlike the first three blocks.
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(0).Cells(6).Value = rtnValue

                '849
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(1).Cells(6).Value = rtnValue

                '850
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(2).Cells(6).Value = rtnValue

                '851
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(3).Cells(6).Value = rtnValue
            End With

            '----------------------------------------------------------------
            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' The fifth read, at 928, uses the same reversed ordering as the fourth and fills
                ' column 8.
                strCode = Modbus03H_RTU(g_iStation, 928, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 928, 8, False)
            End If

            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '864
                rtnValue = Mid(strCode, 1, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(0).Cells(8).Value = rtnValue

                '865
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(1).Cells(8).Value = rtnValue

                '866
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(2).Cells(8).Value = rtnValue

                '867
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(3).Cells(8).Value = rtnValue
            End With

            '-------------------------------------------

            If TimerSearch.Enabled = False Then
                Exit Sub
            End If

            If g_sProtocol = "RTU" Then
                ' The last read, at 960, fills column 10, the highest column this method writes.
                strCode = Modbus03H_RTU(g_iStation, 960, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strCode = Modbus03H_ASCII(g_iStation, 960, 8, False)
            End If

            If strCode = "" Then
                Exit Sub
            End If

            'Grid
            With GridAI3
                '880
                rtnValue = Mid(strCode, 1, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(0).Cells(10).Value = rtnValue

                '881
                rtnValue = Mid(strCode, 9, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(1).Cells(10).Value = rtnValue

                '882
                rtnValue = Mid(strCode, 17, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(2).Cells(10).Value = rtnValue

                '883
                rtnValue = Mid(strCode, 25, 8)
                rtnWord1 = Mid(rtnValue, 1, 2)
                rtnStringByte0 = Mid(rtnValue, 3, 2)
                rtnWord0 = Mid(rtnValue, 5, 2)
                rtnStringByte1 = Mid(rtnValue, 7, 2)
                strData = HexToBin(rtnStringByte0 & rtnWord1)
                rtnStringHex = HexToBin(rtnStringByte1 & rtnWord0)
                rtnValue = GetIEEE(rtnStringHex & strData)
                .Rows(3).Cells(10).Value = rtnValue
            End With

        End If

    End Sub

    ''' <summary>
    ''' Decodes a string of 0/1 characters as an IEEE 754 single-precision number and returns it as
    ''' text: character 1 is the sign, characters 2 to 9 are the stored exponent and characters 10
    ''' onward are the fraction. For example, 0 10000000 0100…0 gives stored exponent 128, true
    ''' exponent 1 and fraction 0.25, so (1 + 0.25) * 2 = 2.5 and the text "2.5".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim iSign As String
        Dim sBit8 As String
        Dim sBit23 As String
        Dim sFirstHex As String
        Dim sSecondHex As String
        Dim iExponent As Integer 'H~I
        Dim dFraction As Single  'J~V
        Dim tempFloat As Single
        Dim arrStr() As String
        Dim strConvert As String

        iSign = Mid(sPass, 1, 1)   'sign bit is 0 for positive numbers and 1 for negative numbers.
        sBit8 = Mid(sPass, 2, 8) '8 bits are a binary representation of a value called "exponent" 
        sBit23 = Mid(sPass, 10) '23 bits are a binary representation of a value called "fraction"

        ' The 8 exponent bits are split into two nibbles, turned into hex digits and read back as
        ' one number from 0 to 255; for 10000000 that is "8" & "0" = 128, and 128 - 127 gives 1.
        sFirstHex = BinToHex(Mid(sBit8, 1, 4))
        sSecondHex = BinToHex(Mid(sBit8, 5, 4))
        iExponent = GetHexValue(sFirstHex & sSecondHex) - 127 'In order to get the true exponent the stored exponent is restricted to values between 1 and 254 for normalized numbers. 
        'The true exponent of a normalized number can be computed by subtracting 127 to the stored exponent.

        If iExponent = -127 Then
            'may be that value is 0
            GetIEEE = CStr(0)
            ' A stored exponent of 0 returns "0" without reading the fraction or the sign, so
            ' zero, negative zero and the smallest magnitudes all show as 0.
            Exit Function
        End If
        'The fraction part of a normalized number consists of the leading 1, an implicit binary point and a binary representation of fraction (23 bits)
        For i As Integer = 1 To Len(sBit23)
            ' Bit i of the fraction adds 2^-i, so the first bit is worth 0.5 and the second 0.25;
            ' dFraction starts at 0 because a Single local is zero-initialised.
            If Mid(sBit23, i, 1) = 1 Then dFraction = dFraction + 1 / GetPow(2, i)
        Next

        ' The implicit leading 1 is added back and the result is scaled by 2 to the true exponent;
        ' GetPow handles a negative exponent by taking a reciprocal, and the arithmetic is done in
        ' Single precision.
        tempFloat = (1 + dFraction) * GetPow(2, iExponent)

        ' The sign is applied last, so the magnitude arithmetic above is the same for positive and
        ' negative values.
        If iSign = 1 Then
            tempFloat = tempFloat * -1
        End If

        ' CStr formats with the current culture; the truncation below only acts when that text
        ' contains g_sDecimalSeparator.
        strConvert = CStr(tempFloat)

        ' Digits past the third decimal are cut, not rounded: 2.71828 gives "2.718" and -1.9999
        ' gives "-1.999". Text without the separator or with an exponent is returned unchanged.
        If InStr(strConvert, g_sDecimalSeparator) > 0 AndAlso InStr(strConvert, "E") = 0 Then
            ' arrStr(0) holds the sign and integer digits, and arrStr(1) the digits after the
            ' separator.
            arrStr = Split(strConvert, g_sDecimalSeparator)
            If Len(arrStr(1)) > 3 Then
                strConvert = arrStr(0) & g_sDecimalSeparator & Mid(arrStr(1), 1, 3)
            Else
                ' Three or fewer decimals are kept as they are, so 2.5 stays "2.5" with no zero
                ' padding.
                strConvert = arrStr(0) & g_sDecimalSeparator & arrStr(1)
            End If
        End If

        GetIEEE = strConvert

    End Function

    ''' <summary>
    ''' Returns a raised to the integer power b as a Single by repeated multiplication; for a
    ''' negative b it multiplies |b| times and then takes the reciprocal.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim retPow As Single
        Dim i As Long, j As Long

        ' Powers 0 and 1 return at once; GetIEEE calls this with base 2 and either fraction
        ' positions 1 to 23 or true exponents from -126 to 128.
        If b = 0 Then
            GetPow = 1
            Exit Function
        ElseIf b = 1 Then
            GetPow = a
            Exit Function
        End If
        retPow = a

        If b > 0 Then
            For i = 1 To b - 1
                retPow = retPow * a
            Next
        Else
            ' Runs from -1 down to b + 1, which is |b| - 1 times on top of the initial a: with a =
            ' 2 and b = -3 it multiplies twice to reach 8 and returns 1/8, and with b = -1 it does
            ' not loop and returns 1/2.
            For j = -1 To b + 1 Step -1
                retPow = retPow * a
            Next
            retPow = 1 / retPow
        End If

        GetPow = retPow
    End Function

    ''' <summary>
    ''' Lets through the decimal separator, the minus sign, backspace (code 8) and digits 0 to 9
    ''' (codes 48 to 57); any other key has its KeyChar replaced with ChrW(0) so it does not appear
    ''' in txtAIOffset0.
    ''' </summary>
    Private Sub txtAIOffset0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAIOffset0.KeyPress

        ' The separator and "-" are accepted before the code check; only the single key is
        ' examined, so their position and count in the text are not checked here.
        If e.KeyChar = g_sDecimalSeparator Then
            Exit Sub
        End If

        If e.KeyChar = "-" Then
            Exit Sub
        End If

        Dim Flag As Integer
        ' Flag is 0 for backspace or a digit and 1 otherwise, and only a nonzero Flag cancels the
        ' key.
        If ((Asc(e.KeyChar) = 8) OrElse ((Asc(e.KeyChar) >= 48) AndAlso (Asc(e.KeyChar) <= 57))) Then
            Flag = 0
        Else
            Flag = 1
        End If
        If (Flag <> 0) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' The same filter as txtAIOffset0_KeyPress, applied to txtAIOffset1.
    ''' </summary>
    Private Sub txtAIOffset1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAIOffset1.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then
            Exit Sub
        End If

        If e.KeyChar = "-" Then
            Exit Sub
        End If

        Dim Flag As Integer
        If ((Asc(e.KeyChar) = 8) OrElse ((Asc(e.KeyChar) >= 48) AndAlso (Asc(e.KeyChar) <= 57))) Then
            Flag = 0
        Else
            Flag = 1
        End If
        If (Flag <> 0) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' The same filter as txtAIOffset0_KeyPress, applied to txtAIOffset2.
    ''' </summary>
    Private Sub txtAIOffset2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAIOffset2.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then
            Exit Sub
        End If

        If e.KeyChar = "-" Then
            Exit Sub
        End If

        Dim Flag As Integer
        If ((Asc(e.KeyChar) = 8) OrElse ((Asc(e.KeyChar) >= 48) AndAlso (Asc(e.KeyChar) <= 57))) Then
            Flag = 0
        Else
            Flag = 1
        End If
        If (Flag <> 0) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' The same filter as txtAIOffset0_KeyPress, applied to txtAIOffset3.
    ''' </summary>
    Private Sub txtAIOffset3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAIOffset3.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then
            Exit Sub
        End If

        If e.KeyChar = "-" Then
            Exit Sub
        End If

        Dim Flag As Integer
        If ((Asc(e.KeyChar) = 8) OrElse ((Asc(e.KeyChar) >= 48) AndAlso (Asc(e.KeyChar) <= 57))) Then
            Flag = 0
        Else
            Flag = 1
        End If
        If (Flag <> 0) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Re-reads miscellaneous settings on demand and shows a confirmation only when the read
    ''' succeeds.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(sender As Object, e As EventArgs) Handles cmdRestoreMisc.Click

        ' The same key guard as ReadGridAI3: with this literal in the global, the click does
        ' nothing.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' CommandButtonPreHandle is given TimerSearch and decides whether the click may proceed; a
        ' False result ends the handler with no other effect.
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' From here to the end of the procedure, runtime errors do not raise: execution continues
        ' with the next statement and Err records the failure, which is how the buffer discards
        ' below are checked.
        On Error Resume Next

        ' Only the serial path clears the port buffers first; while Ethernet is connected this
        ' step is skipped.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            ' A failure discarding either buffer is reported as a disconnected COM port, with the
            ' text built from g_iCOMPort and g_strIsDisconnected, and ComIsDisconnected is called
            ' before leaving.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        Dim bRet As Boolean
        ' The Boolean result of ReadMisc only decides whether the confirmation appears.
        bRet = ReadMisc(False)

        ' Called before the result check, so it runs after every read attempt, whether or not it
        ' succeeded.
        SettingParams(TimerSearch) 'PromptCheck

        If bRet = False Then
            Exit Sub
        End If

        ' The message text comes from LoadLangString and is padded with ten spaces.
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "ATC")
    End Sub

End Class
