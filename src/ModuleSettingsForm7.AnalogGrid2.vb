' Polls a Modbus device for six blocks of 16 holding registers and writes the results into the
' even-numbered columns 0 to 10, rows 0 to 7, of GridAI2. Each pair of registers is passed through
' HexToBin and GetIEEE to give one value per cell. ReadGridAI2 first checks g_sGartatiaKey and
' g_strErrMessage. Then, for each block in a fixed order, it checks TimerSearch, picks the TCP,
' RTU or ASCII read function from _useTcp and g_sProtocol, and fills one grid column from the
' reply. Blocks start at registers 608, 640, 672, 704, 736 and 768; the first three join the
' second register's group ahead of the first's before decoding, and the last three keep read
' order.
Imports System.IO.Ports
Imports System.Math
Imports System.Threading
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads all six blocks in one call. Any guard that fails returns at once, so columns already
    ''' written in this call keep their new values and later columns keep whatever they showed
    ''' before.
    ''' </summary>
    Private Sub ReadGridAI2()
        ' When the global key holds exactly this literal text, nothing is read or cleared and the
        ' grid is left as it is.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        ' Any error text other than "OK" blanks the value columns instead of polling, and no read
        ' happens in this call.
        If g_strErrMessage <> "OK" Then
            With GridAI2
                For i As Integer = 0 To .RowCount - 1
                    For j As Integer = 0 To .ColumnCount - 1
                        ' Only even column indexes are cleared, which are the same columns 0, 2,
                        ' 4, 6, 8 and 10 that the reads below fill; odd columns keep their
                        ' contents. The loops use RowCount and ColumnCount, so this branch works
                        ' for any grid size, unlike the reads below, which index fixed cells.
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
            End With
            ' This exit comes before any TimerSearch check, so the clearing above happens even
            ' while the timer is disabled.
            Exit Sub
        End If

        ' strOUTPUT starts empty, so if neither _useTcp nor a recognised g_sProtocol selects a
        ' read function, the first empty check below ends the call.
        Dim strOUTPUT As String = ""
        Dim sData As String
        Dim strHi As String
        Dim strLo As String
        Dim szTemp As String
        ' TimerSearch is checked again before each of the six reads, so disabling the timer stops
        ' the sweep between blocks, not only at the start.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' TCP takes priority over g_sProtocol; with _useTcp False, only "RTU" or "ASCII" selects a
        ' serial read.
        If _useTcp = True Then
            ' Reads 16 registers from address 608 at station g_iStation. The slicing below treats
            ' the reply as a hex string with four characters per register, which is 64 characters
            ' for the whole block.
            strOUTPUT = Modbus03H_TCP(g_iStation, 608, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 608, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 608, 16, False)
        End If

        ' An empty reply ends the call before any cell is touched, leaving this column and all
        ' later ones with their earlier values.
        If strOUTPUT = "" Then
            Exit Sub
        End If

        With GridAI2
            ' Row r takes the 8 characters starting at position 1 + 8*r, because Mid is 1-based;
            ' those are registers 2r and 2r+1 of the block. For row 3 that is Mid(strOUTPUT, 25,
            ' 8), registers 6 and 7, which here are addresses 614 and 615. A shorter reply makes
            ' Mid return a short or empty string for the later rows.
            sData = Mid(strOUTPUT, 1, 8)
            ' The first 4 hex characters, the first register of the pair, go to strHi; the next 4,
            ' the second register, go to strLo.
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            ' In this block the second register's group is placed first. With register 608 =
            ' "4120" and 609 = "0000", GetIEEE gets the converted "0000" followed by the converted
            ' "4120".
            szTemp = GetIEEE(strLo & strHi)
            ' GetIEEE's string goes straight into the cell with no further formatting. GridAI2
            ' must have at least 8 rows and 11 columns, or these fixed indexes throw.
            .Rows(0).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(1).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(2).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(3).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(4).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(5).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(6).Cells(0).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            ' This is the last of the eight pairs: characters 57 to 64, registers 14 and 15 of the
            ' block, which completes the 16 registers read.
            .Rows(7).Cells(0).Value = szTemp
        End With

        ' The second block has the same guard, read and layout as the first, but reads from
        ' address 640 and writes into column 2.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _useTcp = True Then
            ' 640 is 32 past 608. Each block reads 16 registers but starts 32 later, so registers
            ' 624 to 639 between blocks are not read here.
            strOUTPUT = Modbus03H_TCP(g_iStation, 640, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 640, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 640, 16, False)
        End If

        If strOUTPUT = "" Then
            Exit Sub
        End If
        With GridAI2
            sData = Mid(strOUTPUT, 1, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            ' As in the first block, the second register's group comes first; row 0 here holds
            ' registers 640 and 641.
            .Rows(0).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(1).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(2).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(3).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(4).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(5).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(6).Cells(2).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(7).Cells(2).Value = szTemp
        End With


        ' The third block reads from address 672 into column 4, still with the second register's
        ' group placed first.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _useTcp = True Then
            strOUTPUT = Modbus03H_TCP(g_iStation, 672, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 672, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 672, 16, False)
        End If

        If strOUTPUT = "" Then
            Exit Sub
        End If
        With GridAI2
            sData = Mid(strOUTPUT, 1, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            ' Row 0 of column 4 holds registers 672 and 673, and row 7 holds 686 and 687.
            .Rows(0).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(1).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(2).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(3).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(4).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(5).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(6).Cells(4).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strLo & strHi)
            .Rows(7).Cells(4).Value = szTemp
        End With
        ' The fourth block reads from address 704 into column 6, with the same early exits as the
        ' blocks above.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _useTcp = True Then
            strOUTPUT = Modbus03H_TCP(g_iStation, 704, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 704, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 704, 16, False)
        End If

        If strOUTPUT = "" Then
            Exit Sub
        End If
        With GridAI2
            sData = Mid(strOUTPUT, 1, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            ' From this block on, the groups are joined in read order, first register then second,
            ' which is the reverse of the three blocks above. With register 704 = "4120" and 705 =
            ' "0000", GetIEEE gets the converted "4120" followed by the converted "0000".
            szTemp = GetIEEE(strHi & strLo)
            ' Row 0 of column 6 holds registers 704 and 705.
            .Rows(0).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(1).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(2).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(3).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(4).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(5).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(6).Cells(6).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(7).Cells(6).Value = szTemp
        End With

        ' The fifth block reads from address 736 into column 8, joined in read order like the
        ' fourth.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _useTcp = True Then
            strOUTPUT = Modbus03H_TCP(g_iStation, 736, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 736, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 736, 16, False)
        End If

        If strOUTPUT = "" Then
            Exit Sub
        End If
        With GridAI2
            sData = Mid(strOUTPUT, 1, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            ' Row 0 holds registers 736 and 737, and row 7 holds 750 and 751.
            .Rows(0).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(1).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(2).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(3).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(4).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(5).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(6).Cells(8).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(7).Cells(8).Value = szTemp
        End With

        ' The sixth and last block reads from address 768 into column 10, the highest column
        ' written, which is why the grid needs at least 11 columns.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _useTcp = True Then
            ' This read covers registers 768 to 783, the last registers this routine polls.
            strOUTPUT = Modbus03H_TCP(g_iStation, 768, 16, False)
        ElseIf g_sProtocol = "RTU" Then
            strOUTPUT = Modbus03H_RTU(g_iStation, 768, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strOUTPUT = Modbus03H_ASCII(g_iStation, 768, 16, False)
        End If

        If strOUTPUT = "" Then
            Exit Sub
        End If
        With GridAI2
            sData = Mid(strOUTPUT, 1, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            ' Row 0 of column 10 holds registers 768 and 769, joined in read order.
            .Rows(0).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 9, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(1).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 17, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(2).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 25, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(3).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 33, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(4).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 41, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(5).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 49, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            .Rows(6).Cells(10).Value = szTemp
            sData = Mid(strOUTPUT, 57, 8)
            strHi = Mid(sData, 1, 4)
            strLo = Mid(sData, 5, 4)
            strHi = HexToBin(strHi)
            strLo = HexToBin(strLo)
            szTemp = GetIEEE(strHi & strLo)
            ' After this cell the sub ends with all six columns refreshed. Nothing is returned, so
            ' a call that stopped early at any guard leaves no error or flag of its own.
            .Rows(7).Cells(10).Value = szTemp
        End With
    End Sub  ' update meter read value GridAI2
End Class
