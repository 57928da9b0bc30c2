' Polls six blocks of holding registers from the configured Modbus station and shows each block as
' eight decoded values down one even-numbered column of GridAI3, columns 0 to 10 in order.
' ReadGridAI3 picks the RTU or ASCII request helper from g_sProtocol and passes the shared
' g_iStation. It cuts each returned hex string into eight 8-character chunks, reorders the byte
' pairs of each chunk, turns them into a bit string with HexToBin, and writes what GetIEEE returns
' into the cell. The shared globals g_sGartatiaKey and g_strErrMessage gate the whole pass, and
' TimerSearch.Enabled is checked again before every request, so switching the timer off stops the
' poll between blocks. Odd-numbered columns are never written here.
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

    '+++讀取 AI 至 Grid  for DP2+++
#Region "ReadGridAI3"
    ''' <summary>
    ''' Runs straight through with no loop over blocks. Each block is a guard, one request and eight
    ''' hard-coded chunk decodes, so changing the register layout means editing a block's start
    ''' address, its Mid offsets, its byte order and its target column together. Any early exit
    ''' leaves every column not yet reached holding whatever an earlier call put there.
    ''' </summary>
    Private Sub ReadGridAI3()
        ' When the shared key equals this literal, the sub returns before touching either the grid
        ' or the bus, so the grid keeps its previous contents.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Any error text other than "OK" blanks the display instead of polling. This runs before
        ' the TimerSearch check, so the cells are cleared even while the timer is stopped.
        If g_strErrMessage <> "OK" Then
            With GridAI3
                For r As Integer = 0 To .RowCount - 1
                    For c As Integer = 0 To .ColumnCount - 1
                        ' Only even columns are cleared, which are the same columns the decode
                        ' blocks below fill. Odd columns, for example column 1, keep their
                        ' content.
                        If c Mod 2 = 0 Then
                            ' Cells get an empty string rather than Nothing, so a cleared cell
                            ' holds a String value just as a decoded one does.
                            .Rows(r).Cells(c).Value = ""
                        End If
                    Next
                Next
            End With
            ' Returns after clearing, so a single pass never both clears the grid and polls the
            ' station.
            Exit Sub
        End If
        ' Starts empty so that a g_sProtocol value other than "RTU" or "ASCII" leaves Temp empty.
        ' The Temp = "" test below then returns before any cell is written.
        Dim Temp As String = ""


        ' This is checked before each of the six requests. If the timer is turned off partway, the
        ' blocks already decoded keep their new values and the rest stay as they were.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The first block starts at 800. The later blocks start at 832, 864, 896, 928 and 960,
            ' each 32 apart, and every call passes the same 16 and False as its last two
            ' arguments.
            Temp = Modbus03H_RTU(g_iStation, 800, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' Takes the same arguments as the RTU call, so both protocols read the same registers
            ' and only the request helper differs.
            Temp = Modbus03H_ASCII(g_iStation, 800, 16, False)
        End If
        ' An empty reply ends the whole pass, not just this block, so later columns are not
        ' refreshed either.
        If Temp = "" Then
            Exit Sub
        End If

        ' All 48 chunks reuse these same locals, and each chunk sets every one of them again
        ' before use, so no value carries over from one chunk to the next.
        Dim Data As String
        ' Despite its name, Address holds the first byte pair (characters 1-2) of the current
        ' chunk.
        Dim Address As String
        Dim HigherOrder_Float As String
        Dim LowOrder_Float As String
        ' Result first holds the fourth byte pair of the chunk and is then overwritten with
        ' GetIEEE's output, which is what goes into the cell.
        Dim Result As String
        Dim BinHigherOrder_Float As String
        Dim BinLowerOrder_Float As String
        With GridAI3


            ' Chunk n of the reply starts at character 8*(n-1)+1, which gives 1, 9, 17 and so on
            ' up to 57, so the eight chunks use the first 64 characters. Mid is 1-based and
            ' returns shorter or empty text past the end of a short reply rather than throwing.
            Data = Mid(Temp, 1, 8)
            ' With the chunk split as A B C D (two characters each), Address is A,
            ' HigherOrder_Float is B, LowOrder_Float is C and Result is D.
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)

            Result = Mid(Data, 7, 2)
            ' The pairs are swapped within each half: the high part is built from B then A, and
            ' the low part from D then C. Example: chunk "0102A0B0" gives "0201" for the high part
            ' and "B0A0" for the low part.
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' In this block and the next two, the high part goes first, so chunk "0102A0B0"
            ' reaches GetIEEE as the bits of "0201B0A0", which is byte order B A D C.
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            ' Row index is the chunk number minus one, so chunk 1 lands in row 0 and chunk 8 in
            ' row 7 of column 0.
            .Rows(0).Cells(0).Value = Result

            ' Characters 9 to 16 hold the second value, which is shown in row 1.
            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(1).Cells(0).Value = Result

            ' Characters 17 to 24 go to row 2. Every offset is 8 more than the one before, so
            ' adding a value means continuing that step.
            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(2).Cells(0).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(3).Cells(0).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(4).Cells(0).Value = Result

            ' Characters 41 to 48 go to row 5.
            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(5).Cells(0).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(6).Cells(0).Value = Result

            ' The last chunk, characters 57 to 64, goes to row 7. Anything in the reply past
            ' character 64 is ignored.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(7).Cells(0).Value = Result

        End With

        ' The guard is repeated because a request can take time, so the timer may have been
        ' switched off while the previous block was being read.
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The second request starts at 832. Its eight values go to column 2 with the same B A
            ' D C byte order as the first block.
            Temp = Modbus03H_RTU(g_iStation, 832, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            Temp = Modbus03H_ASCII(g_iStation, 832, 16, False)
        End If
        ' If this reply is empty, column 0 has already been refreshed but columns 2 to 10 keep
        ' their older values.
        If Temp = "" Then
            Exit Sub
        End If



        With GridAI3


            ' The split is the same as in the first block: Address is chunk characters 1-2,
            ' HigherOrder_Float 3-4, LowOrder_Float 5-6 and Result 7-8.
            Data = Mid(Temp, 1, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)

            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' The high part goes first here as well, so "0102A0B0" again gives the bits of
            ' "0201B0A0".
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            ' This block's results go to column 2, one column past the odd column 1, which this
            ' sub never writes.
            .Rows(0).Cells(2).Value = Result

            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(1).Cells(2).Value = Result

            ' The third value of this block, characters 17 to 24, goes to row 2 of column 2.
            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(2).Cells(2).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(3).Cells(2).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(4).Cells(2).Value = Result

            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(5).Cells(2).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(6).Cells(2).Value = Result

            ' The final chunk of the second block, characters 57 to 64, goes to row 7 of column 2.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(7).Cells(2).Value = Result

        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The third request starts at 864 and fills column 4. It is the last block that puts
            ' the high part first.
            Temp = Modbus03H_RTU(g_iStation, 864, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            Temp = Modbus03H_ASCII(g_iStation, 864, 16, False)
        End If
        If Temp = "" Then
            Exit Sub
        End If


        With GridAI3


            ' The chunk offsets restart at 1 because Temp now holds only this block's reply. The
            ' previous reply was replaced by the request above.
            Data = Mid(Temp, 1, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)

            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' The B A D C order is kept: for "0102A0B0" the bit string passed to GetIEEE comes
            ' from "0201B0A0".
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            ' Column 4 is the third of the six even columns that the error branch clears.
            .Rows(0).Cells(4).Value = Result

            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(1).Cells(4).Value = Result

            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(2).Cells(4).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(3).Cells(4).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(4).Cells(4).Value = Result

            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(5).Cells(4).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(6).Cells(4).Value = Result

            ' The last chunk of the 864 block goes to row 7 of column 4.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinHigherOrder_Float & BinLowerOrder_Float)
            .Rows(7).Cells(4).Value = Result

        End With


        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The fourth request starts at 896 and fills column 6. From this block on, the two
            ' halves are joined the other way round.
            Temp = Modbus03H_RTU(g_iStation, 896, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            Temp = Modbus03H_ASCII(g_iStation, 896, 16, False)
        End If
        If Temp = "" Then
            Exit Sub
        End If


        With GridAI3


            ' The split into A B C D is unchanged, so only the join order below differs from the
            ' first three blocks.
            Data = Mid(Temp, 1, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' The low part now goes first: chunk "0102A0B0" reaches GetIEEE as "B0A00201", which
            ' is the chunk's four byte pairs in fully reversed order D C B A. Because the first
            ' three blocks give B A D C instead, moving a value from one block to another changes
            ' how its bytes are read.
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            ' Row 0 of column 6 takes the first chunk of the 896 reply.
            .Rows(0).Cells(6).Value = Result

            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' The join is reversed for every chunk in this block, not just the first one.
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(1).Cells(6).Value = Result

            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(2).Cells(6).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(3).Cells(6).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(4).Cells(6).Value = Result

            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(5).Cells(6).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(6).Cells(6).Value = Result

            ' The last chunk of the 896 block goes to row 7 of column 6.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(7).Cells(6).Value = Result
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The fifth request starts at 928 and fills column 8, using the reversed D C B A join.
            Temp = Modbus03H_RTU(g_iStation, 928, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            Temp = Modbus03H_ASCII(g_iStation, 928, 16, False)
        End If
        ' An empty reply here leaves columns 8 and 10 with their old values while columns 0 to 6
        ' are already new.
        If Temp = "" Then
            Exit Sub
        End If


        With GridAI3


            ' Again the offsets count from the start of this block's own reply: characters 1 to 8.
            Data = Mid(Temp, 1, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' Low part first, so "0102A0B0" reaches GetIEEE as "B0A00201", the same as in the 896
            ' block.
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            ' This block writes column 8, rows 0 to 7.
            .Rows(0).Cells(8).Value = Result

            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(1).Cells(8).Value = Result

            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(2).Cells(8).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(3).Cells(8).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(4).Cells(8).Value = Result

            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(5).Cells(8).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(6).Cells(8).Value = Result

            ' The last chunk of the 928 block goes to row 7 of column 8.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(7).Cells(8).Value = Result
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The sixth and last request starts at 960 and fills column 10. It is the last point
            ' at which a stopped timer or an empty reply can cut the pass short.
            Temp = Modbus03H_RTU(g_iStation, 960, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            Temp = Modbus03H_ASCII(g_iStation, 960, 16, False)
        End If
        If Temp = "" Then
            Exit Sub
        End If

        With GridAI3


            ' These are the same eight 8-character chunks at offsets 1, 9, 17 and so on up to 57
            ' of the 960 reply.
            Data = Mid(Temp, 1, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            ' Low part first, the same as in the 896 and 928 blocks, giving D C B A order.
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            ' Column 10 is the highest column index this sub touches.
            .Rows(0).Cells(10).Value = Result

            Data = Mid(Temp, 9, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(1).Cells(10).Value = Result

            Data = Mid(Temp, 17, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(2).Cells(10).Value = Result

            Data = Mid(Temp, 25, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(3).Cells(10).Value = Result

            Data = Mid(Temp, 33, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(4).Cells(10).Value = Result

            Data = Mid(Temp, 41, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(5).Cells(10).Value = Result

            Data = Mid(Temp, 49, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            .Rows(6).Cells(10).Value = Result

            ' The final chunk of the whole pass is characters 57 to 64 of the 960 reply.
            Data = Mid(Temp, 57, 8)
            Address = Mid(Data, 1, 2)
            HigherOrder_Float = Mid(Data, 3, 2)
            LowOrder_Float = Mid(Data, 5, 2)
            Result = Mid(Data, 7, 2)
            BinHigherOrder_Float = HexToBin(HigherOrder_Float & Address)
            BinLowerOrder_Float = HexToBin(Result & LowOrder_Float)
            Result = GetIEEE(BinLowerOrder_Float & BinHigherOrder_Float)
            ' This is the last cell written. A full pass refreshes rows 0 to 7 of columns 0, 2, 4,
            ' 6, 8 and 10, so the grid needs at least 8 rows and 11 columns for these indexes.
            .Rows(7).Cells(10).Value = Result

        End With
    End Sub

#End Region


End Class
