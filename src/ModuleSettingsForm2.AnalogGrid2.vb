' Polls six blocks of holding registers from the station in g_iStation with Modbus function 03 and
' shows them as text in GridAI2. ReadGridAI2 first checks the shared values g_sGartatiaKey and
' g_strErrMessage. Then, while TimerSearch stays enabled, it reads 16 registers at each of the
' start addresses 608, 640, 672, 704, 736 and 768, through the RTU or ASCII helper chosen by
' g_sProtocol. Each reply is cut into eight 8-character hex groups, each group is split into two
' 4-character words, and HexToBin and GetIEEE turn the words into the cell text. Block n fills
' rows 0 to 7 of column 2n, and the first three blocks pass the two words to GetIEEE in the
' opposite order to the last three.
Imports System.Data.OleDb
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blocks are read one after another, and each block is written to the grid before the next
    ''' request is sent. An early exit therefore leaves the earlier columns updated and the later
    ''' columns showing their previous values.
    ''' </summary>
    Private Sub ReadGridAI2()
        Dim strRevData As String
        ' Hex_32bit_1 holds the 8 hex characters of one register pair. Hex_16bit_1 and Hex_16bit_2
        ' hold its first and second 4-character halves.
        Dim Hex_32bit_1 As Object
        Dim Hex_16bit_1 As Object
        Dim Hex_16bit_2 As Object

        Dim Bin_16bit_1 As String
        Dim Bin_16bit_2 As String
        Dim str_temp As String
        Dim i As Integer
        Dim j As Integer

        ' When g_sGartatiaKey holds the literal "GartatiaKey", nothing is read and every cell
        ' keeps whatever value it already had.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        Else
            ' Any value of g_strErrMessage other than "OK" blanks the displayed cells and skips
            ' every bus read. This check runs before TimerSearch is consulted, so the cells are
            ' cleared even while polling is off.
            If g_strErrMessage <> "OK" Then
                ' The loops use RowCount and ColumnCount, so they cover whatever size the grid has
                ' at the time of the call.
                For i = 0 To GridAI2.RowCount - 1
                    For j = 0 To GridAI2.ColumnCount - 1
                        ' Only even column indexes are cleared, which are the columns the reads
                        ' below fill. Odd columns keep their contents.
                        If j Mod 2 = 0 Then
                            GridAI2.Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
                Exit Sub
            End If
        End If

        ' Starting from an empty string matters for the first read. If g_sProtocol is neither
        ' "RTU" nor "ASCII", no read is issued, and the empty check below ends the method before
        ' any cell changes.
        strRevData = ""
        ' TimerSearch.Enabled is checked again before every block. Disabling the timer while a
        ' pass is running stops the sequence at the next block boundary.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            ' The arguments are the station, start register 608, register count 16 and False.
            ' Sixteen registers make eight register pairs, one for each grid row, and the reply is
            ' sliced as hex text at four characters per register, 64 characters in all.
            strRevData = Modbus03H_RTU(g_iStation, 608, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 608, 16, False)
        End If
        ' An empty string from the helper ends the method, so this column and every later column
        ' keep their old values.
        If strRevData = "" Then Exit Sub
'-----------------------------
        With Me.GridAI2
            ' Mid is 1-based. Pair k (0 to 7) starts at character 8k+1, so the offsets are 1, 9,
            ' 17 and so on up to 57, and row k always takes pair k.
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            ' For the group "00003F80", Hex_16bit_1 becomes "0000" and Hex_16bit_2 becomes "3F80".
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            ' In this block the second word's bits come first. With the example group "00003F80",
            ' GetIEEE receives the bits of 3F80 followed by the bits of 0000. The blocks at 640
            ' and 672 use the same order.
            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            ' The string returned by GetIEEE is stored directly as the cell value, and no numeric
            ' conversion happens here.
            .Rows(0).Cells(0).Value = str_temp
            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(1).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(2).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(3).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(4).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(5).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(6).Cells(0).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            ' Row 7 takes the last pair, at offset 57, which ends at character 64. If the reply is
            ' shorter, Mid returns a shorter or empty group for the trailing rows instead of
            ' raising an error.
            .Rows(7).Cells(0).Value = str_temp
        End With

        ' The start addresses go up by 32 per block, while each read covers only 16 registers.
        ' Registers 624 to 639, which lie between the first and second blocks, are never
        ' requested.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            strRevData = Modbus03H_RTU(g_iStation, 640, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 640, 16, False)
        End If
        If strRevData = "" Then Exit Sub
        '-----------------------------
        With Me.GridAI2
            ' The offsets and the word split repeat the first block exactly; only the target
            ' column is different.
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            ' Column 2 receives the block read from 640, with rows still matching register pairs 0
            ' to 7 of the reply.
            .Rows(0).Cells(2).Value = str_temp
            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(1).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(2).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(3).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(4).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(5).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(6).Cells(2).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(7).Cells(2).Value = str_temp
        End With

        ' The third block uses the same guard. A reply that comes back empty here leaves columns 4
        ' to 10 unchanged, while columns 0 and 2 keep the values just written.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            ' The third block starts at 672 and fills column 4, still using the swapped word
            ' order.
            strRevData = Modbus03H_RTU(g_iStation, 672, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 672, 16, False)
        End If
        If strRevData = "" Then Exit Sub
        '-----------------------------
        With Me.GridAI2
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            ' The order is the same as in the 608 and 640 blocks: the second word's bits are
            ' placed before the first word's.
            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(0).Cells(4).Value = str_temp
            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(1).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(2).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(3).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(4).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(5).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(6).Cells(4).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_2 & Bin_16bit_1)
            .Rows(7).Cells(4).Value = str_temp
        End With

        ' From the fourth block on (704, 736 and 768), the word order passed to GetIEEE is
        ' reversed compared with the first three blocks.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            strRevData = Modbus03H_RTU(g_iStation, 704, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 704, 16, False)
        End If
        If strRevData = "" Then Exit Sub
        '-----------------------------
        With Me.GridAI2
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            ' Here the first word's bits come first. For "00003F80", GetIEEE receives the bits of
            ' 0000 followed by the bits of 3F80, the reverse of the earlier blocks. Changing the
            ' order in one block affects only that block's column.
            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            ' Column 6 shows the block read from 704.
            .Rows(0).Cells(6).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(1).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(2).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(3).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(4).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(5).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(6).Cells(6).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(7).Cells(6).Value = str_temp
        End With

        ' If the timer was disabled after the 704 block, this check stops the pass with columns 8
        ' and 10 left unchanged.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            ' The fifth block starts at 736 and fills column 8, keeping the first word's bits
            ' before the second word's.
            strRevData = Modbus03H_RTU(g_iStation, 736, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 736, 16, False)
        End If
        If strRevData = "" Then Exit Sub
        '-----------------------------
        With Me.GridAI2
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            ' The words keep the order in which they were received: first word, then second word.
            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(0).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(1).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(2).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(3).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            ' Row 4 takes the register pair at offset 33, which covers characters 33 to 40, in the
            ' same way as every other block.
            .Rows(4).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(5).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(6).Cells(8).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(7).Cells(8).Value = str_temp
        End With

        ' This is the final timer check; after it, only the 768 block remains in the pass.
        If Not TimerSearch.Enabled Then
            Exit Sub
        ElseIf g_sProtocol = "RTU" Then
            ' The last block starts at 768 and feeds column 10, the highest column this method
            ' writes.
            strRevData = Modbus03H_RTU(g_iStation, 768, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strRevData = Modbus03H_ASCII(g_iStation, 768, 16, False)
        End If
        If strRevData = "" Then Exit Sub
        '-----------------------------
        With Me.GridAI2
            Hex_32bit_1 = Mid(strRevData, 1, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            ' Every row of column 10 uses the received word order, like columns 6 and 8.
            .Rows(0).Cells(10).Value = str_temp

            Hex_32bit_1 = Mid(strRevData, 9, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(1).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 17, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(2).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 25, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(3).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 33, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(4).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 41, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(5).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 49, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            .Rows(6).Cells(10).Value = str_temp


            Hex_32bit_1 = Mid(strRevData, 57, 8)
            Hex_16bit_1 = Mid(Hex_32bit_1, 1, 4)
            Hex_16bit_2 = Mid(Hex_32bit_1, 5, 4)
            Bin_16bit_1 = HexToBin(Hex_16bit_1)       'MSB
            Bin_16bit_2 = HexToBin(Hex_16bit_2)       'LSB (sign，指數)

            str_temp = GetIEEE(Bin_16bit_1 & Bin_16bit_2)
            ' After row 7 of column 10, all six blocks have been shown. Nothing in this method
            ' records that the pass finished, so a complete pass and an early exit differ only in
            ' which cells changed.
            .Rows(7).Cells(10).Value = str_temp
        End With
    End Sub
End Class
