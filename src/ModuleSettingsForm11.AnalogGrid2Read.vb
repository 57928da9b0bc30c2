Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the six even columns of GridAI2 with eight values each, one register block per column.
    ''' Each request reads 16 registers, but the blocks start 32 apart (608, 640, 672, 704, 736,
    ''' 768), so registers such as 624 to 639 are never read here. Rows 0 to 7 must exist, because
    ''' indexing a missing row throws.
    ''' </summary>
    Private Sub ReadGridAI2()
        ' sRecv holds the reply text of only the current request; each of the six requests
        ' overwrites it, so every block is parsed from its own reply and never from an earlier
        ' one.
        Dim sRecv As String
        ' sAB and sCD first hold four hex characters each and are then overwritten with what
        ' HexToBin returns for those characters, so the text they hold changes partway through
        ' every row; IEEE holds GetIEEE's result, which goes into a cell unchanged.
        Dim sAB, sCD, sHex, sRtu, IEEE As String

        ' vIdx and ic are used only by the clearing loops; the polling path addresses rows and
        ' columns with fixed numbers instead.
        Dim ir, vIdx, ic As Integer

        ' When the key equals this literal, the method returns without sending a request or
        ' clearing anything, so the grid keeps whatever it last showed.
        If g_sGartatiaKey = "GartatiaKey" Then
            'DO NOTHING
        Else
            ' Any error text other than "OK" blanks the value columns instead of polling, so
            ' readings from before the error are not left on screen. Nothing is sent to the device
            ' on this path.
            If g_strErrMessage <> "OK" Then
                ' Inside this block the loop bounds name GridAI2 directly while the cell writes go
                ' through the With, but both refer to the same grid object.
                With GridAI2
                    ' Clearing walks every row the grid has, not just rows 0 to 7, so any row
                    ' added past 7 is blanked here even though polling never fills it.
                    For vIdx = 0 To GridAI2.RowCount - 1
                        ' The upper bound follows the grid's own column count, so a grid with a
                        ' column 12 would have that column blanked too; with 11 columns the
                        ' cleared set is exactly 0, 2, 4, 6, 8 and 10.
                        For ic = 0 To GridAI2.ColumnCount - 1
                            ' Only even columns are cleared, because those are the ones this
                            ' method writes (0, 2, 4, 6, 8, 10). Odd columns are left as they are.
                            ' An empty grid skips both loops.
                            If ic Mod 2 = 0 Then .Rows(vIdx).Cells(ic).Value = ""
                        Next ic
                    Next vIdx
                End With
            Else
                ' Every path that reaches the parsing below assigns sRecv again from a request
                ' first, so this starting value is never parsed.
                sRecv = ""
                ' The reconnect check runs only for an Ethernet link with client type TCP or
                ' TCP_RTU. Otherwise the requests below go out without it.
                If g_isEthernetConnected = True Then
                    ' VB's Or evaluates both comparisons; an exact match on either client type is
                    ' enough to enter the reconnect check.
                    If (g_strClientType = "TCP_RTU" Or g_strClientType = "TCP") Then
                        ' This branch already requires g_strErrMessage to be "OK", so the
                        ' reconnect below runs only when the socket reports Connected as False.
                        If g_strErrMessage = "OK" And g_TcpClient.Connected = True Then
                            'DO NOTHING
                        Else
                            ' The old client is closed and released before ConnectTcpClient is
                            ' called, so the stale socket is not kept open.
                            g_TcpClient.Close()
                            ' From here g_TcpClient is Nothing until something assigns it again,
                            ' and the check above reads g_TcpClient.Connected (And does not
                            ' short-circuit), so a client object must be in place before the next
                            ' pass through this branch.
                            g_TcpClient = Nothing
                            ' The result lands in sRtu and nothing in this method inspects it;
                            ' polling carries on below whether or not a new connection was made.
                            sRtu = ConnectTcpClient(g_SelectedNode.Parent.Text, g_sServerIP, False)
                        End If
                    End If
                End If

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                ' The transport for every request follows _useTcp, not g_isEthernetConnected or
                ' g_strClientType checked above.
                If _useTcp Then
                    ' Start address 608 and count 16 give eight 32-bit values, two registers per
                    ' row: row n takes registers 608 + 2n and 609 + 2n.
                    sRecv = Modbus03H_TCP(g_iStation, 608, 16, False)
                Else
                    ' The RTU call takes the same station, address and count, so both transports
                    ' have to hand back the same hex-text layout for the fixed character offsets
                    ' below to line up.
                    sRecv = Modbus03H_RTU(g_iStation, 608, 16, False)
                End If
                ' An empty reply ends the whole method. Columns already written keep their new
                ' values, while this column and later ones keep their old values. No clearing
                ' happens on this path.
                If sRecv = "" Then Exit Sub

                ' Rows 0 to 7 of column 0 are filled in order; an exception on any row stops the
                ' method with earlier rows of this column already updated.
                With GridAI2
                    ' The reply is handled as register data only, four hex characters per
                    ' register. Value n of a block starts at character 1 + 8 * n (row 3 at 25, row
                    ' 7 at 57), so a full reply is 64 characters.
                    sHex = Mid$(sRecv, 1, 8)
                    ' Characters 1 to 4 of the slice are the first register of the pair, here
                    ' register 608.
                    sAB = Mid$(sHex, 1, 4)
                    ' Characters 5 to 8 are the second register of the pair, here register 609.
                    sCD = Mid$(sHex, 5, 4)
                    ' After this assignment sAB no longer holds hex; the concatenation below joins
                    ' two HexToBin results, not two hex strings.
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' For the blocks at 608, 640 and 672, the second register's bits go first.
                    ' Registers 0000 then 4120 reach GetIEEE as the bits of 4120 followed by those
                    ' of 0000.
                    IEEE = GetIEEE(sCD & sAB)
                    ' The cell receives whatever GetIEEE returned, with no rounding or formatting
                    ' applied here; Option Strict Off lets the value go into the cell without an
                    ' explicit conversion.
                    .Rows(0).Cells(0).Value = IEEE

                    ' Row 1 takes characters 9 to 16, that is registers 610 and 611 (608 + 2 × 1).
                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(1).Cells(0).Value = IEEE

                    ' Row 2 covers characters 17 to 24, registers 612 and 613.
                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(2).Cells(0).Value = IEEE

                    ' Row 3 covers registers 614 and 615.
                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(3).Cells(0).Value = IEEE

                    ' Row 4 covers characters 33 to 40, registers 616 and 617.
                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(4).Cells(0).Value = IEEE

                    ' Row 5 covers characters 41 to 48, registers 618 and 619.
                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(5).Cells(0).Value = IEEE

                    ' Row 6 covers characters 49 to 56, registers 620 and 621.
                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(6).Cells(0).Value = IEEE

                    ' Row 7 covers registers 622 and 623, the end of the block. Mid$ returns an
                    ' empty string when the start is past the end of the text, so with a
                    ' 56-character reply this slice is empty and the cell gets whatever HexToBin
                    ' and GetIEEE make of empty input; no length check precedes it.
                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(7).Cells(0).Value = IEEE
                End With

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                ' Every later block repeats the same stop check, request and empty-reply exit,
                ' then writes column 2, 4, 6, 8 or 10 in turn.
                If _useTcp Then
                    ' The second block maps row n to registers 640 + 2n and 641 + 2n, so row 7
                    ' reads 654 and 655.
                    sRecv = Modbus03H_TCP(g_iStation, 640, 16, False)
                Else
                    sRecv = Modbus03H_RTU(g_iStation, 640, 16, False)
                End If
                ' Exiting here leaves column 0 from this pass and columns 2 to 10 from an earlier
                ' one, so the grid can show readings taken at different times.
                If sRecv = "" Then Exit Sub

                ' Same eight-row parse as column 0, written to column 2.
                With GridAI2
                    sHex = Mid$(sRecv, 1, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' Still second register first, matching the block at 608.
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(0).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    ' Row 1 of column 2 comes from registers 642 and 643.
                    .Rows(1).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(2).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(3).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    ' Row 4 of column 2 comes from registers 648 and 649.
                    .Rows(4).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(5).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(6).Cells(2).Value = IEEE

                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    ' Last row of column 2; the stop check that follows can end the method with
                    ' columns 4 to 10 untouched.
                    .Rows(7).Cells(2).Value = IEEE
                End With

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                If _useTcp Then
                    ' The third block maps row n to registers 672 + 2n and 673 + 2n and fills
                    ' column 4.
                    sRecv = Modbus03H_TCP(g_iStation, 672, 16, False)
                Else
                    sRecv = Modbus03H_RTU(g_iStation, 672, 16, False)
                End If
                ' An empty reply here leaves columns 0 and 2 new and columns 4 to 10 old.
                If sRecv = "" Then Exit Sub

                With GridAI2
                    sHex = Mid$(sRecv, 1, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' Column 4 is the last column that puts the second register's bits first.
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(0).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(1).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(2).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    ' Row 3 of column 4 comes from registers 678 and 679.
                    .Rows(3).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(4).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(5).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    .Rows(6).Cells(4).Value = IEEE

                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sCD & sAB)
                    ' Row 7 of column 4 comes from registers 686 and 687.
                    .Rows(7).Cells(4).Value = IEEE
                End With

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                If _useTcp Then
                    ' The fourth block maps row n to registers 704 + 2n and 705 + 2n and fills
                    ' column 6.
                    sRecv = Modbus03H_TCP(g_iStation, 704, 16, False)
                Else
                    sRecv = Modbus03H_RTU(g_iStation, 704, 16, False)
                End If
                ' On an empty reply columns 0 to 4 keep this pass's values and 6 to 10 keep the
                ' previous ones.
                If sRecv = "" Then Exit Sub

                With GridAI2
                    sHex = Mid$(sRecv, 1, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' From the block at 704 onward, the first register's bits go first, the
                    ' opposite word order to the three blocks before. Swapping the order in either
                    ' group changes every value shown in those columns.
                    IEEE = GetIEEE(sAB & sCD)
                    ' Column 6 is the first column filled with the first register's bits in front.
                    .Rows(0).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(1).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(2).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Row 3 of column 6 comes from registers 710 and 711.
                    .Rows(3).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(4).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(5).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(6).Cells(6).Value = IEEE

                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Row 7 of column 6 comes from registers 718 and 719.
                    .Rows(7).Cells(6).Value = IEEE
                End With

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                If _useTcp Then
                    ' The fifth block maps row n to registers 736 + 2n and 737 + 2n and fills
                    ' column 8.
                    sRecv = Modbus03H_TCP(g_iStation, 736, 16, False)
                Else
                    sRecv = Modbus03H_RTU(g_iStation, 736, 16, False)
                End If
                ' An empty reply here leaves only columns 8 and 10 holding older values.
                If sRecv = "" Then Exit Sub

                With GridAI2
                    sHex = Mid$(sRecv, 1, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' Column 8 keeps the same word order as column 6.
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(0).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(1).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(2).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Row 3 of column 8 comes from registers 742 and 743.
                    .Rows(3).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(4).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(5).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(6).Cells(8).Value = IEEE

                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Row 7 of column 8 comes from registers 750 and 751.
                    .Rows(7).Cells(8).Value = IEEE
                End With

                'SHORT CIRCUIT
                If TimerSearch.Enabled = False Then Exit Sub

                If _useTcp Then
                    ' The last block spans registers 768 to 783, the highest this method reads,
                    ' and fills column 10.
                    sRecv = Modbus03H_TCP(g_iStation, 768, 16, False)
                Else
                    sRecv = Modbus03H_RTU(g_iStation, 768, 16, False)
                End If
                ' An empty reply here leaves columns 0 to 8 from this pass and only column 10 from
                ' before.
                If sRecv = "" Then Exit Sub

                With GridAI2
                    sHex = Mid$(sRecv, 1, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    ' Column 10 uses the same word order as columns 6 and 8.
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(0).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 9, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(1).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 17, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(2).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 25, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Row 3 of column 10 comes from registers 774 and 775.
                    .Rows(3).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 33, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(4).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 41, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(5).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 49, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    .Rows(6).Cells(10).Value = IEEE

                    sHex = Mid$(sRecv, 57, 8)
                    sAB = Mid$(sHex, 1, 4)
                    sCD = Mid$(sHex, 5, 4)
                    sAB = HexToBin(sAB)
                    sCD = HexToBin(sCD)
                    IEEE = GetIEEE(sAB & sCD)
                    ' Reaching this write means all six requests returned non-empty text and every
                    ' even column from 0 to 10 was rewritten in this pass; no stop check follows
                    ' it.
                    .Rows(7).Cells(10).Value = IEEE
                End With


            End If

        End If


    End Sub

End Class
