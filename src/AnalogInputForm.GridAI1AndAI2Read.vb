' Reads blocks of 16-bit words through Modbus03H_RTU or Modbus03H_ASCII for station g_iStation and
' writes them into two grids on the form: GridAI1 gets scaled integers, and GridAI2 gets values
' built from pairs of words through HexToBin and GetIEEE. Both methods first check the same shared
' globals, g_sGartatiaKey, g_strErrMessage, g_sProtocol and TimerSearch, then make up to six reads
' in a fixed order. Each read fills one even-numbered column for rows 0 to 3. A poll stops at the
' first empty reply or once TimerSearch is disabled, so cells of blocks not reached keep their
' earlier contents. If g_sProtocol is neither "RTU" nor "ASCII", strMessage stays empty and each
' method returns before touching its grid.
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ReadGridAI1 makes six reads of four words each, starting at 0, 96, 112, 128, 144 and 160.
    ''' Columns 0, 2 and 4 show the raw integer, columns 6 and 8 are divided by 10 and padded to one
    ''' decimal place, and column 10 is divided by 100.
    ''' </summary>
    Private Sub ReadGridAI1()
        Dim strMessage As String
        Dim iTemp As String
        Dim inty As Integer
        Dim intx As Integer

        ' When g_sGartatiaKey holds the literal "GartatiaKey", the method does nothing, not even
        ' the clearing below, so the grid keeps whatever it last showed.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any status other than exactly "OK" blanks the grid and skips every read, so readings
        ' from an earlier cycle are not left on screen after a failure.
        If g_strErrMessage <> "OK" Then
            With GridAI1
                For inty = 0 To .RowCount - 1
                    For intx = 0 To .ColumnCount - 1
                        ' Only even columns are cleared and odd columns are left as they are.
                        ' Every value this method writes goes to an even column (0 to 10), so this
                        ' blanks all of them, in every row of the grid and not just rows 0 to 3.
                        If intx Mod 2 = 0 Then
                            .Rows(inty).Cells(intx).Value = ""
                        End If
                    Next
                Next
            End With
            ' Returning here means no read is attempted until g_strErrMessage is "OK" again.
            Exit Sub
        End If

        strMessage = ""

        ' This check runs before each read, so stopping TimerSearch halts the sequence between
        ' blocks. Blocks not yet read keep their previous cell values.
        If TimerSearch.Enabled = False Then Exit Sub
        ' g_sLog gets characters 2 to 5 of the group box caption plus a block tag. It is set only
        ' here and before the second read, so blocks three to six run with the "Grid2" tag still
        ' in place.
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid1"
        If g_sProtocol = "RTU" Then
            ' The reply is parsed as hex text with four characters per word, so the count of 4
            ' here matches the four words split out below, 16 characters in all.
            strMessage = Modbus03H_RTU(g_iStation, 0, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 0, 4, False)
        End If
        ' An empty reply ends the whole poll, not just this block, so later columns are not
        ' refreshed this cycle.
        If strMessage = "" Then Exit Sub

        With GridAI1
            ' Mid$ is 1-based, so word n starts at character 4*(n-1)+1, giving 1, 5, 9 and 13 for
            ' rows 0 to 3. The "&H" prefix makes Val read the piece as hexadecimal; for example,
            ' "00FA" becomes 250.
            iTemp = Mid$(strMessage, 1, 4)
            .Rows(0).Cells(0).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" & iTemp)
        End With

        ' The second read, starting at 96, fills column 2 with raw integers in the same way as
        ' column 0.
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid2"
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 96, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 96, 4, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI1
            iTemp = Mid$(strMessage, 1, 4)
            .Rows(0).Cells(2).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" & iTemp)
        End With

        ' The third read, starting at 112, fills column 4, still unscaled.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 112, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 112, 4, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI1
            iTemp = Mid$(strMessage, 1, 4)
            .Rows(0).Cells(4).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 5, 4)
            .Rows(1).Cells(4).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 9, 4)
            .Rows(2).Cells(4).Value = Val("&H" & iTemp)

            iTemp = Mid$(strMessage, 13, 4)
            .Rows(3).Cells(4).Value = Val("&H" & iTemp)
        End With

        ' The fourth read, starting at 128, fills column 6 with values in tenths.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 128, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 128, 4, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI1
            iTemp = Mid$(strMessage, 1, 4)
            ' Assigning the Double quotient to the String iTemp converts it with the current
            ' culture. For example, "0104" is 260, and 260 / 10 is 26, which converts to "26" with
            ' no separator.
            iTemp = Val("&H" & iTemp) / 10
            ' Whole numbers get g_sDecimalSeparator and "0" appended, so 26 shows as "26.0" with
            ' "." as the separator, while 26.1 from "0105" is left unchanged. The test only works
            ' when g_sDecimalSeparator matches the separator the conversion produced.
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(0).Cells(6).Value = iTemp

            iTemp = Mid$(strMessage, 5, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(1).Cells(6).Value = iTemp

            iTemp = Mid$(strMessage, 9, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(2).Cells(6).Value = iTemp

            iTemp = Mid$(strMessage, 13, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(3).Cells(6).Value = iTemp
        End With

        ' The fifth read, starting at 144, fills column 8 with the same tenths scaling and
        ' one-decimal padding as column 6.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 144, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 144, 4, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI1
            iTemp = Mid$(strMessage, 1, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(0).Cells(8).Value = iTemp

            iTemp = Mid$(strMessage, 5, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(1).Cells(8).Value = iTemp

            iTemp = Mid$(strMessage, 9, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(2).Cells(8).Value = iTemp

            iTemp = Mid$(strMessage, 13, 4)
            iTemp = Val("&H" & iTemp) / 10
            If InStr(iTemp, g_sDecimalSeparator) = 0 Then
                iTemp = iTemp & g_sDecimalSeparator & "0"
            End If
            .Rows(3).Cells(8).Value = iTemp
        End With

        ' The sixth read, starting at 160, fills column 10 in hundredths.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 160, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 160, 4, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI1
            iTemp = Mid$(strMessage, 1, 4)
            ' The value is divided by 100 and stored as a number with no padding. For example,
            ' "09C4" is 2500 and becomes 25, so this column can show zero, one or two decimals.
            .Rows(0).Cells(10).Value = Val("&H" & iTemp) / 100

            iTemp = Mid$(strMessage, 5, 4)
            .Rows(1).Cells(10).Value = Val("&H" & iTemp) / 100

            iTemp = Mid$(strMessage, 9, 4)
            .Rows(2).Cells(10).Value = Val("&H" & iTemp) / 100

            iTemp = Mid$(strMessage, 13, 4)
            .Rows(3).Cells(10).Value = Val("&H" & iTemp) / 100
        End With

    End Sub

    ''' <summary>
    ''' ReadGridAI2 makes six reads of eight words each, starting at 608 and rising by 32 up to 768.
    ''' Each consecutive pair of words becomes one cell value through HexToBin and GetIEEE, giving
    ''' four values per read for rows 0 to 3.
    ''' </summary>
    Private Sub ReadGridAI2()
        Dim iTemp As String
        Dim iTemp1 As String
        Dim iTemp2 As String
        Dim iTemp3 As String
        Dim strMessage As String
        Dim inty As Integer
        Dim intx As Integer

        ' The gating matches ReadGridAI1: the key check exits silently, and a status other than
        ' "OK" blanks the even columns of GridAI2 and returns.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If g_strErrMessage <> "OK" Then
            With GridAI2
                For inty = 0 To .RowCount - 1
                    For intx = 0 To .ColumnCount - 1
                        If intx Mod 2 = 0 Then
                            .Rows(inty).Cells(intx).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        End If

        strMessage = ""

        ' As in ReadGridAI1, a stopped TimerSearch or an empty reply ends the poll and leaves the
        ' remaining columns unchanged.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' A count of 8 covers four two-word values, so the reply is cut into 8-character
            ' pieces starting at 1, 9, 17 and 25.
            strMessage = Modbus03H_RTU(g_iStation, 608, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 608, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            ' Each 8-character piece holds two 4-character words: iTemp1 is the word that comes
            ' first in the reply and iTemp2 the one that follows.
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            ' Each word goes through HexToBin on its own, and the two results are joined below in
            ' an order that depends on the column.
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            ' For columns 0, 2 and 4 the second word goes first in the string passed to GetIEEE.
            ' For example, the piece "00004120" gives HexToBin of "4120" followed by HexToBin of
            ' "0000", so the value depends entirely on this order.
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(0).Cells(0).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(1).Cells(0).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(2).Cells(0).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(3).Cells(0).Value = iTemp3
        End With

        ' Column 2 comes from the block at 640 and uses the same swapped word order as column 0.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 640, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 640, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(0).Cells(2).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(1).Cells(2).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(2).Cells(2).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(3).Cells(2).Value = iTemp3
        End With

        ' Column 4 comes from the block at 672, with the words still swapped.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 672, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 672, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(0).Cells(4).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(1).Cells(4).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(2).Cells(4).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp2 & iTemp1)
            .Rows(3).Cells(4).Value = iTemp3
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 704, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 704, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            ' From this block on (columns 6, 8 and 10) the words are joined in reply order, iTemp1
            ' then iTemp2, which is the opposite of columns 0 to 4. Here "00004120" gives HexToBin
            ' of "0000" followed by HexToBin of "4120", so swapping either order changes which
            ' word supplies the leading half.
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(0).Cells(6).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(1).Cells(6).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(2).Cells(6).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(3).Cells(6).Value = iTemp3
        End With

        ' Column 8 comes from the block at 736, with words in reply order.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 736, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 736, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(0).Cells(8).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(1).Cells(8).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(2).Cells(8).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(3).Cells(8).Value = iTemp3
        End With

        ' Column 10 comes from the block at 768, the last read, with words in reply order like
        ' columns 6 and 8.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            strMessage = Modbus03H_RTU(g_iStation, 768, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessage = Modbus03H_ASCII(g_iStation, 768, 8, False)
        End If
        If strMessage = "" Then Exit Sub

        With GridAI2
            iTemp = Mid$(strMessage, 1, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(0).Cells(10).Value = iTemp3

            iTemp = Mid$(strMessage, 9, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(1).Cells(10).Value = iTemp3

            iTemp = Mid$(strMessage, 17, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(2).Cells(10).Value = iTemp3

            iTemp = Mid$(strMessage, 25, 8)
            iTemp1 = Mid$(iTemp, 1, 4)
            iTemp2 = Mid$(iTemp, 5, 4)
            iTemp1 = HexToBin(iTemp1)
            iTemp2 = HexToBin(iTemp2)
            iTemp3 = GetIEEE(iTemp1 & iTemp2)
            .Rows(3).Cells(10).Value = iTemp3
        End With

    End Sub

End Class
