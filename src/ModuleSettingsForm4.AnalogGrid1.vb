' Polls one device for six blocks of values and writes them into the even-numbered columns of the
' six rows of GridAQ1. Each block comes from Modbus03H_RTU or Modbus03H_ASCII, chosen by
' g_sProtocol, for station g_iStation. The reply is a hex string that is sliced into 4-character
' words. The first four blocks are shown as integers, or scaled by 10 or 100; the last two combine
' word pairs through HexToBin and GetIEEE. Before each block the method checks
' TimerSearch.Enabled, and it stops at the first empty reply, so a partial pass leaves earlier
' columns updated and later ones holding their previous values.
Partial Public Class ModuleSettingsForm4
    Inherits Form

    ''' <summary>
    ''' The columns it fills are 0 (raw integers from block 96), 2 (block 112 divided by 10), 4 and
    ''' 6 (blocks 128 and 144 divided by 100), and 8 and 10 (values built from register pairs at 608
    ''' and 640). It has no return value and reports nothing, so callers see only the grid contents.
    ''' </summary>
    Private Sub ReadGridAQ1()
        Dim sTempResult As String
        Dim iTempData As Integer
        Dim sData As String
        Dim sSHigh, sSLow, sSValue As String
        Dim i As Integer
        Dim j As Integer

        ' When the global key still holds the literal text "GartatiaKey", the method returns at
        ' once, before the error check, and the grid is left exactly as it was.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any error message other than "OK" blanks the displayed values and skips all device reads
        ' for this pass, so stale numbers are not left on screen after a failure.
        If g_strErrMessage <> "OK" Then

            With GridAQ1

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only even column indexes (0, 2, 4, ...) are cleared, because those are
                        ' the only columns this method writes; the odd columns are left untouched.
                        If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                    Next
                Next

            End With

            Exit Sub

        End If

        '------------------------------------------------------------------
        sData = ""

        ' This check is repeated before every block. Disabling TimerSearch therefore stops the
        ' pass at the next block boundary rather than midway through filling a column.
        If Not TimerSearch.Enabled Then Exit Sub
        ' The log tag is characters 2 to 5 of the group box caption plus "Grid2". For example, a
        ' caption "M1234 ..." gives "1234Grid2".
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid2"
        '------------------------------------------------------------------
        'Modbus03H (96)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            ' The third argument matches the number of 4-character words parsed below: 6 words
            ' here (24 hex characters) and 12 for the float blocks. If g_sProtocol is neither
            ' "RTU" nor "ASCII", sData stays "" and the next check ends the method.
            sData = Modbus03H_RTU(g_iStation, 96, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 96, 6, False)
        End If

        ' An empty reply abandons this block and all later ones, so columns 2 to 10 keep whatever
        ' they showed before.
        If sData = "" Then Exit Sub

        With GridAQ1

            ' Row n reads the word at position 1 + 4n, so rows 0 to 5 use positions 1, 5, 9, 13,
            ' 17 and 21. For example, "0064" becomes 100 in column 0, stored unscaled.
            sTempResult = Mid$(sData, 1, 4)
            .Rows(0).Cells(0).Value = Val("&H" + sTempResult)

            sTempResult = Mid$(sData, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" + sTempResult)

            sTempResult = Mid$(sData, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" + sTempResult)

            sTempResult = Mid$(sData, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" + sTempResult)

            sTempResult = Mid$(sData, 17, 4)
            .Rows(4).Cells(0).Value = Val("&H" + sTempResult)

            sTempResult = Mid$(sData, 21, 4)
            .Rows(5).Cells(0).Value = Val("&H" + sTempResult)

        End With

        ' The same guard runs again, so a timer stopped while block 96 was being read prevents the
        ' read of block 112.
        If Not TimerSearch.Enabled Then Exit Sub
        '------------------------------------------------------------------
        'Modbus03H (112)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 112, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 112, 6, False)
        End If

        If sData = "" Then Exit Sub

        With GridAQ1

            sTempResult = Mid$(sData, 1, 4)
            ' The hex word is converted to an Integer and divided by 10, with one decimal digit
            ' shown. For example, "00FA" is 250, which appears as 25.0 when the separator is ".".
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(0).Cells(2).Value = sSValue

            sTempResult = Mid$(sData, 5, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(1).Cells(2).Value = sSValue

            sTempResult = Mid$(sData, 9, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(2).Cells(2).Value = sSValue

            sTempResult = Mid$(sData, 13, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(3).Cells(2).Value = sSValue

            sTempResult = Mid$(sData, 17, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(4).Cells(2).Value = sSValue

            sTempResult = Mid$(sData, 21, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 10, "#0" & g_sDecimalSeparator & "0")
            .Rows(5).Cells(2).Value = sSValue

        End With

        ' The guard runs again before block 128.
        If Not TimerSearch.Enabled Then Exit Sub
        '------------------------------------------------------------------
        'Modbus03H (128)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 128, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 128, 6, False)
        End If

        If sData = "" Then Exit Sub

        With GridAQ1

            sTempResult = Mid$(sData, 1, 4)
            iTempData = Val("&H" + sTempResult)
            ' Block 128 is scaled by 100 with two decimals. For example, "04D2" is 1234, which is
            ' shown as 12.34 with a "." separator.
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(0).Cells(4).Value = sSValue

            sTempResult = Mid$(sData, 5, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(1).Cells(4).Value = sSValue

            sTempResult = Mid$(sData, 9, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(2).Cells(4).Value = sSValue

            sTempResult = Mid$(sData, 13, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(3).Cells(4).Value = sSValue

            sTempResult = Mid$(sData, 17, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(4).Cells(4).Value = sSValue

            sTempResult = Mid$(sData, 21, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(5).Cells(4).Value = sSValue

        End With

        ' The guard runs again before block 144.
        If Not TimerSearch.Enabled Then Exit Sub
        '------------------------------------------------------------------
        'Modbus03H (144)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 144, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 144, 6, False)
        End If

        If sData = "" Then Exit Sub

        With GridAQ1

            ' Block 144 uses the same divide-by-100 rule as block 128 but fills column 6.
            sTempResult = Mid$(sData, 1, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(0).Cells(6).Value = sSValue

            sTempResult = Mid$(sData, 5, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(1).Cells(6).Value = sSValue

            sTempResult = Mid$(sData, 9, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(2).Cells(6).Value = sSValue

            sTempResult = Mid$(sData, 13, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(3).Cells(6).Value = sSValue

            sTempResult = Mid$(sData, 17, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(4).Cells(6).Value = sSValue

            sTempResult = Mid$(sData, 21, 4)
            iTempData = Val("&H" + sTempResult)
            sSValue = Format$(iTempData / 100, "#0" & g_sDecimalSeparator & "00")
            .Rows(5).Cells(6).Value = sSValue

        End With

        ' The guard runs again before the first float block.
        If Not TimerSearch.Enabled Then Exit Sub
        '------------------------------------------------------------------
        'Modbus03H (608)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            ' Twelve words give six 32-bit values, one per row, each taking 8 hex characters of
            ' the reply.
            sData = Modbus03H_RTU(g_iStation, 608, 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 608, 12, False)
        End If

        If sData = "" Then Exit Sub

        With GridAQ1

            ' Row n takes 8 characters starting at 1 + 8n. The first word goes into sSHigh and the
            ' second into sSLow, but they are passed to GetIEEE as low + high. This puts the
            ' second register first, so swapping that concatenation changes every value in columns
            ' 8 and 10.
            sTempResult = Mid$(sData, 1, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(0).Cells(8).Value = sSValue

            ' Row 1 uses characters 9 to 16, and the same word swap applies.
            sTempResult = Mid$(sData, 9, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(1).Cells(8).Value = sSValue

            sTempResult = Mid$(sData, 17, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(2).Cells(8).Value = sSValue

            sTempResult = Mid$(sData, 25, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(3).Cells(8).Value = sSValue

            sTempResult = Mid$(sData, 33, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(4).Cells(8).Value = sSValue

            ' The last row ends at character 48, which is exactly 12 words. A shorter reply makes
            ' Mid$ return short or empty slices rather than raising an error.
            sTempResult = Mid$(sData, 41, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(5).Cells(8).Value = sSValue

        End With

        ' The guard runs again before the last block, so a stopped timer leaves column 10
        ' unchanged.
        If Not TimerSearch.Enabled Then Exit Sub
        '------------------------------------------------------------------
        'Modbus03H (640)
        '------------------------------------------------------------------
        If g_sProtocol = "RTU" Then
            ' Block 640 is decoded exactly like block 608, but its results go to column 10.
            sData = Modbus03H_RTU(g_iStation, 640, 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 640, 12, False)
        End If

        If sData = "" Then Exit Sub

        With GridAQ1

            ' The same 8-character slicing and second-word-first ordering is used here. Any change
            ' to the word order has to be made in both float blocks together.
            sTempResult = Mid$(sData, 1, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(0).Cells(10).Value = sSValue

            sTempResult = Mid$(sData, 9, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(1).Cells(10).Value = sSValue

            sTempResult = Mid$(sData, 17, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(2).Cells(10).Value = sSValue

            sTempResult = Mid$(sData, 25, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(3).Cells(10).Value = sSValue

            sTempResult = Mid$(sData, 33, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(4).Cells(10).Value = sSValue

            ' The final row is read from characters 41 to 48. After column 10 is written, the pass
            ' ends with no further read.
            sTempResult = Mid$(sData, 41, 8)
            sSHigh = Mid$(sTempResult, 1, 4)
            sSLow = Mid$(sTempResult, 5, 4)
            sSHigh = HexToBin(sSHigh)
            sSLow = HexToBin(sSLow)
            sSValue = GetIEEE(sSLow + sSHigh)
            .Rows(5).Cells(10).Value = sSValue

        End With

    End Sub
End Class
