' Polls six blocks of eight holding registers, at addresses 608 to 768 in steps of 32, with Modbus
' function 03H over TCP, RTU or ASCII, and writes four decoded values per block into rows 0 to 3
' of GridAI2, one even column per block from 0 to 10. Each value comes from an 8-hex-character
' slice split into two words, converted by HexToBin and joined for GetIEEE. Form state steers the
' path: g_strErrMessage blanks the grid instead, _useTcp and g_sProtocol pick the transport, and
' TimerSearch.Enabled is rechecked before every request.
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

#Region "Commen Area"

#Region "Global Variable"
#End Region

#Region "Private Function"
    ''' <summary>
    ''' Stops at the first skipped or empty block, so columns after it keep whatever they held from
    ''' the previous poll; nothing here reports that a block was not read.
    ''' </summary>
    Private Sub ReadGridAI2()
        ' When the key equals this literal the method neither reads nor clears, leaving the grid
        ' exactly as it was.
        If g_sGartatiaKey = "GartatiaKey" Then
            Return
        End If
        ' Any error text other than "OK" blanks the value columns and returns without polling the
        ' device.
        If g_strErrMessage <> "OK" Then
            With Me.GridAI2
                For RowCount As Integer = 0 To .RowCount - 1
                    For Icount As Integer = 0 To .ColumnCount - 1
                        ' Mod 2 = 0 picks columns 0, 2, 4 and so on, the same columns the reads
                        ' below write; odd columns are left untouched.
                        If Icount Mod 2 = 0 Then
                            .Rows(RowCount).Cells(Icount).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        End If

        ' M and L first hold the two 4-character halves of a slice and are then overwritten with
        ' their HexToBin results; Total holds the GetIEEE result written to a cell.
        Dim sBuffer As String = "" : Dim M As String : Dim L As String : Dim Total As String
        ' Checked before each of the six requests, so disabling the timer mid-sequence stops the
        ' remaining reads between blocks.
        If Not TimerSearch.Enabled Then Exit Sub
        ' _useTcp wins over g_sProtocol; if it is false and the protocol is neither "RTU" nor
        ' "ASCII", sBuffer stays empty and the next check exits.
        If _useTcp Then
            ' Eight registers give 32 hex characters, which this block consumes as four
            ' 8-character values.
            sBuffer = Modbus03H_TCP(g_iStation, 608, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 608, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 608, 8, False)
        End If

        ' An empty reply ends the whole method, not just this block, so later blocks are not
        ' requested either.
        If sBuffer = "" Then Exit Sub

        With Me.GridAI2
            ' Row 0 takes characters 1 to 8, row 1 takes 9 to 16, row 2 takes 17 to 24 and row 3
            ' takes 25 to 32; within a slice, characters 1 to 4 go to L and 5 to 8 to M.
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            ' M & L puts the second word of the slice first, so in this block the word from
            ' characters 5 to 8 leads the combined input to GetIEEE.
            Total = GetIEEE(M & L)
            .Rows(0).Cells(0).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(1).Cells(0).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(2).Cells(0).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(3).Cells(0).Value = Total

        End With
        ' The block at 640 fills column 2 with the same slicing and the same M & L order.
        If Not TimerSearch.Enabled Then Exit Sub
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 640, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 640, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 640, 8, False)
        End If

        ' As before, an empty reply here leaves columns 2 onward unchanged from the last
        ' successful poll.
        If sBuffer = "" Then Exit Sub
        With Me.GridAI2
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(0).Cells(2).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(1).Cells(2).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(2).Cells(2).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(3).Cells(2).Value = Total

        End With
        ' The block at 672 fills column 4, still joining the words as M & L.
        If Not TimerSearch.Enabled Then Exit Sub
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 672, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 672, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 672, 8, False)
        End If

        If sBuffer = "" Then Exit Sub
        With Me.GridAI2
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(0).Cells(4).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(1).Cells(4).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(2).Cells(4).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(M & L)
            .Rows(3).Cells(4).Value = Total

        End With
        ' The block at 704 fills column 6; from here to the end the words are joined as L & M.
        If Not TimerSearch.Enabled Then Exit Sub
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 704, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 704, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 704, 8, False)
        End If

        If sBuffer = "" Then Exit Sub
        With Me.GridAI2
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            ' L & M keeps the words in reply order, the reverse of columns 0 to 4, so identical
            ' bytes in the same slice position would decode differently here than in those earlier
            ' columns.
            Total = GetIEEE(L & M)
            .Rows(0).Cells(6).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(1).Cells(6).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(2).Cells(6).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(3).Cells(6).Value = Total

        End With
        ' The block at 736 fills column 8, joined as L & M.
        If Not TimerSearch.Enabled Then Exit Sub
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 736, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 736, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 736, 8, False)
        End If

        If sBuffer = "" Then Exit Sub
        With Me.GridAI2
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(0).Cells(8).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(1).Cells(8).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(2).Cells(8).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(3).Cells(8).Value = Total

        End With
        ' The block at 768 fills column 10, the last written; addresses advance by 32 per block
        ' although each request reads only 8 registers.
        If Not TimerSearch.Enabled Then Exit Sub
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 768, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sBuffer = Modbus03H_RTU(g_iStation, 768, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sBuffer = Modbus03H_ASCII(g_iStation, 768, 8, False)
        End If

        If sBuffer = "" Then Exit Sub
        With Me.GridAI2
            M = Mid(sBuffer, 1, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(0).Cells(10).Value = Total
            M = Mid(sBuffer, 9, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(1).Cells(10).Value = Total
            M = Mid(sBuffer, 17, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            .Rows(2).Cells(10).Value = Total
            M = Mid(sBuffer, 25, 8)
            L = Mid(M, 1, 4)
            M = Mid(M, 5, 4)
            L = HexToBin(L)
            M = HexToBin(M)
            Total = GetIEEE(L & M)
            ' Row 3 of column 10 is the final cell; there is no further timer check or cleanup
            ' after it.
            .Rows(3).Cells(10).Value = Total
        End With
    End Sub
#End Region

#Region "Read Device"

#End Region

#End Region

End Class
