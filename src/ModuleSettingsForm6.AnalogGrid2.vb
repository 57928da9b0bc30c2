' Fills the first four rows of GridAI2 with values read from a Modbus device, one even-numbered
' column per block of registers. ReadGridAI2 sends six function-03H reads of eight registers each,
' starting at &H260 and stepping by &H20 up to &H300. Each read goes over TCP or over serial RTU
' or ASCII framing, depending on shared form and global settings. Each reply is cut into four
' 8-character groups and each group into two 4-character words, which go through HexToBin and then
' GetIEEE. When g_strErrMessage is not "OK" the even columns are blanked instead, and a disabled
' TimerSearch stops the sequence between reads.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads run in a fixed order, column 0 first and column 10 last. Every early exit leaves the
    ''' columns not yet reached with whatever they held before, so a partial pass can show a mix of
    ''' fresh and old values. The grid must have at least four rows and eleven columns, or the cell
    ''' writes fail.
    ''' </summary>
    Private Sub ReadGridAI2()
        Dim strTemp As String
        Dim strLow, strHigh As String
        Dim strOut, strValue As String
        Dim i, j As Integer

        ' When the global key equals this literal, the method returns before touching either the
        ' grid or the link, so neither clearing nor reading happens.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' Any error text other than "OK" blanks columns 0, 2, 4 and every other even column in all
        ' rows, which are the same columns the reads below fill. It then returns without sending a
        ' request, and odd columns are left as they are.
        If g_strErrMessage <> "OK" Then
            With GridAI2
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        Else

            strTemp = ""
            ' This check is repeated before each of the six requests, so stopping TimerSearch
            ' aborts the pass between reads rather than after all six.
            If Not TimerSearch.Enabled Then Exit Sub

            ' _useTcp takes priority over g_sProtocol. On the serial path, a protocol other than
            ' "RTU" or "ASCII" sends nothing, so strTemp stays empty here and the next check ends
            ' the method.
            If _useTcp = True Then
                ' Station g_iStation, start register &H260 (608), count 8: eight registers give
                ' four values, two registers per grid row.
                strTemp = Modbus03H_TCP(g_iStation, &H260, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H260, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H260, 8, False)
                End If
            End If

            ' An empty reply ends the whole pass, so a failed first read leaves all six columns
            ' unchanged.
            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                ' Group n starts at character 1 + 8*(n-1), giving 1, 9, 17 and 25, so a
                ' 32-character reply covers all four groups. A shorter reply makes Mid$ return
                ' short or empty strings for the later groups rather than raising an error.
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                ' In the first three blocks the second word is placed in front of the first
                ' (strHigh & strLow). For a group "AAAABBBB", GetIEEE receives the converted
                ' "BBBB" followed by the converted "AAAA".
                strValue = GetIEEE(strHigh & strLow)
                ' Row index equals group index minus one, so with four characters per register,
                ' registers &H260 and &H261 land in row 0 and &H266 and &H267 in row 3.
                .Rows(0).Cells(0).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(0).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(0).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(0).Value = strValue
            End With

            ' Same sequence as the first block, aimed at the next block, &H280. That block starts
            ' &H20 (32) registers past &H260, although only 8 of them are read.
            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H280, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H280, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H280, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                ' Column is twice the block number minus two: block 1 goes to column 0, block 2 to
                ' column 2, and block 6 to column 10.
                .Rows(0).Cells(2).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(2).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(2).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(2).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                ' Block &H2A0 fills column 4 and still uses the second-word-first order.
                strTemp = Modbus03H_TCP(g_iStation, &H2A0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2A0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2A0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(0).Cells(4).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(1).Cells(4).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(2).Cells(4).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strHigh & strLow)
                .Rows(3).Cells(4).Value = strValue
            End With

            ' From &H2C0 on (columns 6, 8 and 10) the word order reverses.
            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                strTemp = Modbus03H_TCP(g_iStation, &H2C0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2C0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2C0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                ' Here the first word comes first (strLow & strHigh), so "AAAABBBB" gives GetIEEE
                ' the converted "AAAA" then "BBBB". Changing either order changes the value shown
                ' in that column.
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(6).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(6).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(6).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(3).Cells(6).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                ' Block &H2E0 fills column 8 with the same first-word-first order as column 6.
                strTemp = Modbus03H_TCP(g_iStation, &H2E0, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H2E0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H2E0, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(8).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(8).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(8).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(3).Cells(8).Value = strValue
            End With

            If Not TimerSearch.Enabled Then Exit Sub

            If _useTcp = True Then
                ' The last block, &H300 = 768, is the sixth step of &H20 from &H260 (608 + 5*32 =
                ' 768), and its results go to column 10.
                strTemp = Modbus03H_TCP(g_iStation, &H300, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    strTemp = Modbus03H_RTU(g_iStation, &H300, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    strTemp = Modbus03H_ASCII(g_iStation, &H300, 8, False)
                End If
            End If

            If strTemp = "" Then Exit Sub

            With GridAI2
                '1
                strOut = Mid$(strTemp, 1, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(0).Cells(10).Value = strValue
                '2
                strOut = Mid$(strTemp, 9, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(1).Cells(10).Value = strValue
                '3
                strOut = Mid$(strTemp, 17, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                .Rows(2).Cells(10).Value = strValue
                '4
                strOut = Mid$(strTemp, 25, 8)
                strLow = Mid$(strOut, 1, 4)
                strHigh = Mid$(strOut, 5, 4)
                strLow = HexToBin(strLow)
                strHigh = HexToBin(strHigh)
                strValue = GetIEEE(strLow & strHigh)
                ' Row 3, column 10 is the last cell written. All 24 read cells hold new values
                ' only when all six replies were non-empty and the timer stayed enabled
                ' throughout.
                .Rows(3).Cells(10).Value = strValue
            End With
        End If
    End Sub

End Class
