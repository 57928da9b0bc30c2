' Polls a device in six requests and fills the even-numbered columns of GridAI3 with values
' decoded from the hex replies. ReadGridAI3 first checks g_strErrMessage, and if it is not "OK" it
' blanks those columns and stops. Otherwise each request goes through the TCP, RTU or ASCII
' variant of Modbus03H, chosen by _useTcp and g_sProtocol. Each reply is cut into eight
' 8-character groups, one per grid row, and each group is byte-swapped per 16-bit word, passed
' through HexToBin and handed to GetIEEE. TimerSearch.Enabled is checked before every request and
' an empty reply ends the method, so one call can leave the grid only partly refreshed.
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one refresh pass in which rows 0 to 7 of columns 0, 2, 4, 6, 8 and 10 each receive one
    ''' value, 48 cells from six requests. The method's only output is cell values. Every early exit
    ''' leaves the cells it did not reach holding whatever they held before.
    ''' </summary>
    Private Sub ReadGridAI3()

        ' sDataL, sDataH, sDataL2 and sDataH2 first hold two-character hex pieces of one group.
        ' They are then reused to hold HexToBin results, so after that reassignment the variable
        ' names no longer match the pieces they originally held.
        Dim sMsg, sData, sDataH, sDataL, sDataH2, sDataL2, sData4Byte As String

        ' When g_sGartatiaKey holds this literal, the method returns at once and the grid is
        ' neither updated nor cleared.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' g_strErrMessage is read only here, once per call, before any request is sent. A value
        ' other than "OK" that appears while the six reads run does not stop them.
        If g_strErrMessage <> "OK" Then
            ' r and c start at 0 to match the zero-based Rows and Cells collections of the grid.
            Dim r, c As Integer
            With GridAI3
                ' Covers every row the grid has, not only the eight rows that the reads below
                ' write.
                For r = 0 To .RowCount - 1
                    For c = 0 To .ColumnCount - 1
                        ' Only even column indexes are blanked, which are the same columns the
                        ' reads below fill; odd columns are left as they are. Because the loop
                        ' runs to ColumnCount - 1, any even column past index 10 would also be
                        ' blanked.
                        If c Mod 2 = 0 Then .Rows(r).Cells(c).Value = ""
                    Next
                Next
            End With
            ' The method returns without sending any request. Empty value cells therefore come
            ' from this error path, because a failed or empty read further down never clears cells
            ' and leaves old values in place.
            Exit Sub
        End If

        ' sMsg is reset so that, if _useTcp is False and g_sProtocol is neither "RTU" nor "ASCII",
        ' no branch assigns it and the empty check below ends the method before any parsing.
        sMsg = ""
        ' This check is repeated before each of the six requests. Disabling TimerSearch therefore
        ' stops polling at the next block boundary, and values already written during this call
        ' remain in the grid.
        If TimerSearch.Enabled = False Then Exit Sub
        ' _useTcp takes precedence: when it is True, g_sProtocol is not consulted. All three
        ' variants receive the same station, start address 800, count 16 and False argument.
        If _useTcp Then
            sMsg = Modbus03H_TCP(g_iStation, 800, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 800, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 800, 16, False)
        End If

        ' An empty reply ends the whole call, not just this block. None of the later blocks, 832
        ' through 960, is requested, and their columns keep their previous values.
        If sMsg = "" Then Exit Sub
        With GridAI3
            ' The reply is treated as 64 hex characters in eight groups of eight, at 1-based Mid
            ' offsets 1, 9, 17 and so on up to 57, with group n going to row n. If the reply is
            ' short, Mid returns a shorter or empty string without raising an error, and that
            ' string is passed on unchanged.
            sData = Mid(sMsg, 1, 8)
            ' Within a group, characters 1-2 go to sDataL, 3-4 to sDataH, 5-6 to sDataL2 and 7-8
            ' to sDataH2. For example, the group "AABBCCDD" gives sDataL = "AA", sDataH = "BB",
            ' sDataL2 = "CC" and sDataH2 = "DD".
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            ' Putting sDataH before sDataL swaps the two bytes of the first four characters, so
            ' for "AABBCCDD" HexToBin receives "BBAA". The result overwrites sDataH.
            sDataH = HexToBin(sDataH & sDataL)
            ' The second four characters get the same byte swap, so in the example HexToBin
            ' receives "DDCC". sDataL now holds this result and its original hex pair is lost, so
            ' the lines that follow must not expect "AA" in it.
            sDataL = HexToBin(sDataH2 & sDataL2)
            ' In this block and the next two, the first word goes first: GetIEEE receives
            ' HexToBin("BBAA") followed by HexToBin("DDCC").
            sData4Byte = GetIEEE(sDataH & sDataL)
            ' GetIEEE's result is stored in the cell as returned, with no formatting or range
            ' check in this method.
            .Rows(0).Cells(0).Value = sData4Byte

            ' Each following group repeats the same slicing at an offset 8 higher, ending at
            ' offset 57 for row 7. Changing the count of 16 in the request would not change how
            ' many groups are sliced here.
            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(1).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(2).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(3).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(4).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(5).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(6).Cells(0).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(7).Cells(0).Value = sData4Byte
        End With

        ' The second request starts at 832, which is 32 above the first, while each request still
        ' asks for a count of 16. The step of 32 continues through 864, 896, 928 and 960.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            sMsg = Modbus03H_TCP(g_iStation, 832, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 832, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 832, 16, False)
        End If

        ' As in the first block, an empty reply stops the method. Column 0 has already been
        ' refreshed at this point, while columns 2 to 10 keep their older values.
        If sMsg = "" Then Exit Sub
        With GridAI3
            ' The slicing starts again at offset 1 because sMsg now holds only this request's
            ' reply.
            sData = Mid(sMsg, 1, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            ' The 832 block fills column 2 with the same first-word-first order as column 0.
            .Rows(0).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(1).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(2).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(3).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(4).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(5).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(6).Cells(2).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(7).Cells(2).Value = sData4Byte
        End With

        ' If polling stops here, columns 0 and 2 hold new values and columns 4 to 10 hold older
        ' ones.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' The 864 request feeds column 4, the last column that uses first-word-first order.
            sMsg = Modbus03H_TCP(g_iStation, 864, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 864, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 864, 16, False)
        End If

        If sMsg = "" Then Exit Sub
        With GridAI3
            sData = Mid(sMsg, 1, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            ' Column 4 is filled exactly like columns 0 and 2, so all three decode the same bytes
            ' identically.
            .Rows(0).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(1).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(2).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(3).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(4).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(5).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(6).Cells(4).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataH & sDataL)
            .Rows(7).Cells(4).Value = sData4Byte
        End With

        ' From this block on, the decoding order below differs from the first three blocks.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' The 896 request feeds column 6.
            sMsg = Modbus03H_TCP(g_iStation, 896, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 896, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 896, 16, False)
        End If

        If sMsg = "" Then Exit Sub
        With GridAI3
            sData = Mid(sMsg, 1, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            ' Here sDataL goes first, unlike in columns 0, 2 and 4. For "AABBCCDD", GetIEEE
            ' receives HexToBin("DDCC") followed by HexToBin("BBAA"), so the two words are
            ' reversed while each word's byte swap stays the same. Columns 6, 8 and 10 all use
            ' this order, so a group copied between the two halves must also swap these operands.
            sData4Byte = GetIEEE(sDataL & sDataH)
            ' Because the word order is reversed, the same eight reply characters would give a
            ' different cell value here than in columns 0 to 4.
            .Rows(0).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(1).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(2).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(3).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(4).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(5).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(6).Cells(6).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(7).Cells(6).Value = sData4Byte
        End With

        ' If polling stops here, columns 0 to 6 are new and columns 8 and 10 are old.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' The 928 request feeds column 8 and uses the reversed word order.
            sMsg = Modbus03H_TCP(g_iStation, 928, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 928, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 928, 16, False)
        End If

        If sMsg = "" Then Exit Sub
        With GridAI3
            sData = Mid(sMsg, 1, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            ' This is the same sDataL-then-sDataH order as in column 6.
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(0).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(1).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(2).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(3).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(4).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(5).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(6).Cells(8).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(7).Cells(8).Value = sData4Byte
        End With

        ' This is the last check, so disabling the timer now skips only column 10.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' The 960 request, the highest start address, feeds column 10.
            sMsg = Modbus03H_TCP(g_iStation, 960, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 960, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 960, 16, False)
        End If

        If sMsg = "" Then Exit Sub
        With GridAI3
            sData = Mid(sMsg, 1, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            ' Column 10 keeps the reversed word order used by columns 6 and 8.
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(0).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 9, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(1).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 17, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(2).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 25, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(3).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 33, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(4).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 41, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(5).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 49, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            .Rows(6).Cells(10).Value = sData4Byte

            sData = Mid(sMsg, 57, 8)
            sDataL = Mid(sData, 1, 2)
            sDataH = Mid(sData, 3, 2)
            sDataL2 = Mid(sData, 5, 2)
            sDataH2 = Mid(sData, 7, 2)

            sDataH = HexToBin(sDataH & sDataL)
            sDataL = HexToBin(sDataH2 & sDataL2)
            sData4Byte = GetIEEE(sDataL & sDataH)
            ' Row 7 of column 10 is the last cell written. Reaching it means all six requests
            ' returned non-empty replies while TimerSearch stayed enabled.
            .Rows(7).Cells(10).Value = sData4Byte
        End With

    End Sub

End Class
