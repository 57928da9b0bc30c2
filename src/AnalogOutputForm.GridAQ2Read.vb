' Polls a device over Modbus and fills GridAQ2 with 48 decoded values, eight rows in each of the
' even-numbered columns 0 through 10. ReadGridAQ2 makes six reads of 16 registers each. It picks
' the RTU or ASCII routine from g_sProtocol and addresses the station in g_iStation. Each reply is
' cut into eight 8-hex-digit slices, and each slice goes through HexToBin and then GetIEEE into
' one cell. The blocks use three different byte and word orders. The reads run in a fixed order
' and stop early when TimerSearch is disabled or a reply is empty, so later columns keep their
' previous values; when g_strErrMessage is not "OK", the even columns are blanked instead.
Partial Public Class AnalogOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The success path writes rows 0 to 7 of columns 0 to 10, so it needs a grid with at least
    ''' eight rows and eleven columns. The clearing path adapts to whatever RowCount and ColumnCount
    ''' the grid has.
    ''' </summary>
    Private Sub ReadGridAQ2()
        ' These strings are reused by every block. sAddress holds an 8-character slice of the
        ' reply, not a register address. sBin1 to sBin4 hold two-digit pieces of that slice.
        Dim strRead, strBin1, strBin2, strResult, sBin1, sBin2, sBin3, sBin4, sAddress As String
        Dim i, j As Integer

        ' When g_sGartatiaKey equals this literal, the method returns at once and touches neither
        ' the grid nor the device.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Any value of g_strErrMessage other than exactly "OK", including an empty string, takes
        ' this clearing path, and no read is attempted on this call.
        If g_strErrMessage <> "OK" Then
            With GridAQ2
                ' Both loops run to Count - 1, so a grid with no rows or no columns is left
                ' unchanged without error.
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only even column indexes (0, 2, 4, ...) are blanked, which are the same
                        ' columns the read path fills; odd columns keep their contents. For a
                        ' 12-column grid this clears columns 0, 2, 4, 6, 8 and 10.
                        If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                    Next
                Next
            End With
        Else
            'Error Code
            strRead = ""
            ' This check repeats before each of the six reads. Disabling TimerSearch between
            ' blocks stops the sequence: columns already written keep their fresh values and later
            ' columns keep old ones.
            If TimerSearch.Enabled = False Then Exit Sub
            ' If g_sProtocol is neither "RTU" nor "ASCII", strRead stays empty from the line
            ' above, so the check below exits before any cell changes.
            If g_sProtocol = "RTU" Then
                ' Reads with start 704 and count 16. The slicing below assumes the returned string
                ' begins with the register data as hex digits: 16 registers of 4 digits each give
                ' the 64 characters covered by positions 1 through 64.
                strRead = Modbus03H_RTU(g_iStation, 704, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                ' Same arguments as the RTU call, and the decoding below does not depend on which
                ' routine produced the reply.
                strRead = Modbus03H_ASCII(g_iStation, 704, 16, False)
            End If
            ' An empty reply ends the whole method, not just this block, so none of the five later
            ' reads is attempted on this call.
            If strRead = "" Then Exit Sub

            ' All eight cells of column 0 come from this one reply, so they reflect a single read
            ' rather than a mix of polls.
            With GridAQ2
                ' Value k (0 to 7) sits at positions 8k+1 to 8k+8, which is why the start
                ' positions step by 8: 1, 9, 17 and so on up to 57. Mid does not throw on a short
                ' reply; it returns a shorter or empty piece.
                sAddress = Mid(strRead, 1, 8)
                ' Here the digits are used in arrival order: the first four form the high word and
                ' the next four the low word.
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                ' Worked example: the slice "12345678" gives "1234" and "5678", so GetIEEE
                ' receives the HexToBin result of "1234" followed by that of "5678". These are the
                ' 32 bits in received order.
                strResult = GetIEEE(strBin1 & strBin2)
                ' The row index equals the slice's position in the reply, so the k-th slice always
                ' lands in row k.
                .Rows(0).Cells(0).Value = strResult

                ' Rows 1 to 7 repeat the same steps at offsets 9 through 57. Any change to the
                ' decoding has to be made in all eight copies of the block.
                sAddress = Mid(strRead, 9, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(1).Cells(0).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(2).Cells(0).Value = strResult

                ' Positions 25 to 32 hold the fourth value, which goes to row 3.
                sAddress = Mid(strRead, 25, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(3).Cells(0).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(4).Cells(0).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(5).Cells(0).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(6).Cells(0).Value = strResult

                ' The last slice ends at position 64, so any characters after that in strRead are
                ' ignored.
                sAddress = Mid(strRead, 57, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(7).Cells(0).Value = strResult

            End With

            'Phase Loss
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                ' Reads with start 736 and count 16. The reply is decoded exactly like the first
                ' block, high word first with no byte swap, into column 2.
                strRead = Modbus03H_RTU(g_iStation, 736, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                strRead = Modbus03H_ASCII(g_iStation, 736, 16, False)
            End If
            ' strRead is not cleared before this read, but the call's result replaces it. Only an
            ' empty string stops here; a non-empty but short reply still goes on to the slicing.
            If strRead = "" Then Exit Sub

            With GridAQ2
                ' Same slice positions as before (1, 9, ..., 57); only the target column changes,
                ' to 2.
                sAddress = Mid(strRead, 1, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                ' Column 2 holds the values from the 736 read, row k taking the k-th slice.
                .Rows(0).Cells(2).Value = strResult

                sAddress = Mid(strRead, 9, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(1).Cells(2).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(2).Cells(2).Value = strResult

                sAddress = Mid(strRead, 25, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(3).Cells(2).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(4).Cells(2).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(5).Cells(2).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(6).Cells(2).Value = strResult

                ' Eighth slice, positions 57 to 64, goes to row 7 of column 2.
                sAddress = Mid(strRead, 57, 8)
                strBin1 = Mid(sAddress, 1, 4)
                strBin2 = Mid(sAddress, 5, 4)
                strBin1 = HexToBin(strBin1) 'HighWord
                strBin2 = HexToBin(strBin2) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(7).Cells(2).Value = strResult

            End With

            'Earth Fault Trip
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                ' Reads with start 800 and count 16 for column 4. From this block on, the bytes
                ' inside each word are swapped before conversion.
                strRead = Modbus03H_RTU(g_iStation, 800, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                strRead = Modbus03H_ASCII(g_iStation, 800, 16, False)
            End If
            If strRead = "" Then Exit Sub

            With GridAQ2
                sAddress = Mid(strRead, 1, 8)
                ' Each slice is split into four two-digit bytes, sBin1 to sBin4, in arrival order.
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                ' The two bytes of each word are exchanged: the high word is built as sBin2 then
                ' sBin1, and the low word as sBin4 then sBin3.
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                ' Worked example: "12345678" gives bytes 12, 34, 56 and 78, so GetIEEE receives
                ' the HexToBin results of "3412" then "7856". That is 34127856, where columns 0
                ' and 2 would use 12345678.
                strResult = GetIEEE(strBin1 & strBin2)
                ' Column 4 uses this byte-swapped order for all eight rows.
                .Rows(0).Cells(4).Value = strResult

                sAddress = Mid(strRead, 9, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(1).Cells(4).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(2).Cells(4).Value = strResult

                sAddress = Mid(strRead, 25, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(3).Cells(4).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(4).Cells(4).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(5).Cells(4).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(6).Cells(4).Value = strResult

                sAddress = Mid(strRead, 57, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(7).Cells(4).Value = strResult

            End With

            'Zero Sequence Alarm
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                ' Reads with start 832 and count 16 for column 6. The decoding is the same byte
                ' swap within each word as column 4, with the high word still first.
                strRead = Modbus03H_RTU(g_iStation, 832, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                strRead = Modbus03H_ASCII(g_iStation, 832, 16, False)
            End If
            If strRead = "" Then Exit Sub

            With GridAQ2
                sAddress = Mid(strRead, 1, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                ' Concatenation order matches column 4: the word built from sBin2 and sBin1 comes
                ' first.
                strResult = GetIEEE(strBin1 & strBin2)
                ' Column 6 takes the k-th slice of the 832 reply in row k.
                .Rows(0).Cells(6).Value = strResult

                sAddress = Mid(strRead, 9, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(1).Cells(6).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(2).Cells(6).Value = strResult

                sAddress = Mid(strRead, 25, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(3).Cells(6).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(4).Cells(6).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(5).Cells(6).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(6).Cells(6).Value = strResult

                sAddress = Mid(strRead, 57, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin1 & strBin2)
                .Rows(7).Cells(6).Value = strResult

            End With

            'DC Leakage Alarm
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                ' Reads with start 896 and count 16 for column 8. This block and the next one add
                ' a word swap on top of the byte swap.
                strRead = Modbus03H_RTU(g_iStation, 896, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                strRead = Modbus03H_ASCII(g_iStation, 896, 16, False)
            End If
            If strRead = "" Then Exit Sub

            'DC Leakage Alarm
            With GridAQ2
                sAddress = Mid(strRead, 1, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                ' GetIEEE receives strBin2 before strBin1, so the word tagged LowWord goes first.
                ' Worked example: "12345678" becomes "7856" then "3412", which is 78563412: all
                ' four bytes in reverse arrival order.
                strResult = GetIEEE(strBin2 & strBin1)
                ' Column 8 uses this fully reversed byte order for all eight rows.
                .Rows(0).Cells(8).Value = strResult

                sAddress = Mid(strRead, 9, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(1).Cells(8).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(2).Cells(8).Value = strResult

                sAddress = Mid(strRead, 25, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(3).Cells(8).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(4).Cells(8).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(5).Cells(8).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(6).Cells(8).Value = strResult

                ' Last slice of the 896 reply, positions 57 to 64, goes to row 7 of column 8.
                sAddress = Mid(strRead, 57, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(7).Cells(8).Value = strResult

            End With

            'DC Leakage Trip
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                ' Reads with start 928 and count 16 for column 10. The decoding is identical to
                ' column 8: bytes swapped in each word, then words swapped.
                strRead = Modbus03H_RTU(g_iStation, 928, 16, False)
            ElseIf g_sProtocol = "ASCII" Then
                strRead = Modbus03H_ASCII(g_iStation, 928, 16, False)
            End If
            If strRead = "" Then Exit Sub

            With GridAQ2
                sAddress = Mid(strRead, 1, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                ' Same reversal as column 8. Worked example: "A1B2C3D4" becomes "D4C3" then
                ' "B2A1", which is D4C3B2A1.
                strResult = GetIEEE(strBin2 & strBin1)
                ' Column 10 is the highest index written. A grid with fewer than 11 columns would
                ' fail here, after columns 0 to 8 had already been filled on this call.
                .Rows(0).Cells(10).Value = strResult

                sAddress = Mid(strRead, 9, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(1).Cells(10).Value = strResult

                sAddress = Mid(strRead, 17, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(2).Cells(10).Value = strResult

                sAddress = Mid(strRead, 25, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(3).Cells(10).Value = strResult

                sAddress = Mid(strRead, 33, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(4).Cells(10).Value = strResult

                sAddress = Mid(strRead, 41, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(5).Cells(10).Value = strResult

                sAddress = Mid(strRead, 49, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                .Rows(6).Cells(10).Value = strResult

                sAddress = Mid(strRead, 57, 8)
                sBin1 = Mid(sAddress, 1, 2)
                sBin2 = Mid(sAddress, 3, 2)
                sBin3 = Mid(sAddress, 5, 2)
                sBin4 = Mid(sAddress, 7, 2)
                strBin1 = HexToBin(sBin2 & sBin1) 'HighWord
                strBin2 = HexToBin(sBin4 & sBin3) 'LowWord
                strResult = GetIEEE(strBin2 & strBin1)
                ' This is the final write of a successful pass. Only after it have all 48 cells
                ' been refreshed from the same polling cycle.
                .Rows(7).Cells(10).Value = strResult

            End With
        End If
    End Sub

End Class
