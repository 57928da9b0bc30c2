Imports WindowsApplication1.modOperation
Imports WindowsApplication1.modOperationMDI
Imports WindowsApplication1.modModbusRTU
Imports WindowsApplication1.modModbusASCII

Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

#Region "TimerSearch"
    '------------------------------------------------------------------
    Private Sub ReadGridAI3()
        ' Reads six blocks of 16 holding registers from station g_iStation over Modbus RTU or
        ' ASCII and fills the even columns 0 to 10 of GridAI3, eight rows per block. Before any
        ' traffic it checks a global key and then g_strErrMessage; when that is not "OK", it
        ' blanks the reading columns instead of polling. Each block is requested with the protocol
        ' chosen by g_sProtocol. Its hex reply is cut into eight 8-character slices, and each
        ' slice is byte-swapped per register, turned into a bit string by HexToBin and passed to
        ' GetIEEE. The first three blocks join their two registers in received order and the last
        ' three reverse them, and TimerSearch.Enabled is checked again between blocks.
        Dim sA, sInput As String, b1, b2, b3, b4, t2, t3, strV As String
        ' While this global equals this literal, the method returns before touching the grid or
        ' the serial port.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        '------------------------------------------------------------------
        If g_strErrMessage <> "OK" Then
            ' This branch runs on every call while g_strErrMessage differs from "OK", so the
            ' reading columns are blanked again each time rather than only once.
            With Me.GridAI3
                ' The loop bounds come from RowCount and ColumnCount, so an empty grid simply
                ' skips the clearing, unlike the fixed row and column indexes used after a
                ' successful read.
                For Row As Integer = 0 To .RowCount - 1
                    For Column As Integer = 0 To .ColumnCount - 1
                        ' Only even columns are cleared, because readings are written only to
                        ' columns 0, 2, 4, 6, 8 and 10. Odd columns keep whatever they hold.
                        If Column Mod 2 = 0 Then
                            ' Cells receive an empty string, not Nothing, so a cleared cell and a
                            ' filled one both hold a String value.
                            .Rows(Row).Cells(Column).Value = ""
                        End If
                    Next
                Next
            End With
            ' Polling is skipped on every tick until g_strErrMessage is "OK" again.
            Exit Sub
        End If

        ' Starting from an empty string matters when g_sProtocol is neither "RTU" nor "ASCII".
        ' Then no request is sent, the empty check below returns, and the grid is left as it is.
        sInput = ""

        ' The timer state is checked again before each of the six requests. Disabling TimerSearch
        ' partway through stops the remaining reads, and columns already filled in this pass keep
        ' their new values.
        If Not TimerSearch.Enabled Then Exit Sub

        'Modbus-TCP定週期存取，由txtHR檔讀取資料
        'Modbus-RTU/ASCII逐筆連續存取，一次讀取一筆
        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 800, which are 8 two-register floats for rows 0 to 7 of
            ' column 0. The six requests start 32 registers apart (800, 832, 864, 896, 928, 960)
            ' but each reads only 16.
            sInput = Modbus03H_RTU(g_iStation, 800, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' Both branches pass the same station, start register and count of 16. The reply is
            ' treated below as hex text with two characters per byte, so 16 registers take 64
            ' characters.
            sInput = Modbus03H_ASCII(g_iStation, 800, 16, False)
        End If
        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Only a non-empty reply gets this far. An empty reply ends the whole pass, so this
            ' column and all later ones keep their previous values rather than being cleared.
            sA = Mid(sInput, 1, 8)
            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            ' b1 and b2 are the two bytes of the first register in the slice, and b3 and b4 are
            ' those of the second, in the order they arrive.
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            ' The two characters of each byte pair are swapped inside each word. For sA =
            ' "AABBCCDD", t2 is built from "BBAA" and t3 from "DDCC".
            t2 = HexToBin(b2 + b1)
            ' For sA = "12345678", b1 to b4 are "12", "34", "56" and "78", so t2 comes from "3412"
            ' and t3 from "7856", and GetIEEE here gets the bits of "34127856".
            t3 = HexToBin(b4 + b3)

            ' The blocks at 800, 832 and 864 keep the word order as received (t2 then t3). The
            ' blocks from 896 onward reverse it, so the two groups must not be merged into one
            ' decoding routine without keeping that difference.
            strV = GetIEEE(t2 & t3)
            ' The grid needs at least 8 rows and 11 columns, or these fixed indexes throw.
            .Rows(0).Cells(0).Value = strV

            ' Row r reads the slice starting at character 1 + 8 × r, so row 1 starts at character
            ' 9 and covers registers 802 and 803.
            sA = Mid(sInput, 9, 8)
            ' If the reply is shorter than a slice needs, Mid returns a shorter or empty string
            ' without an error, and that text goes on to HexToBin as it is.
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' strV is reused for every row and block, so only the value computed just before each
            ' cell write reaches the grid.
            strV = GetIEEE(t2 & t3)
            .Rows(1).Cells(0).Value = strV

            ' Row 2 starts at character 17, which is 1 + 8 × 2, and holds registers 804 and 805.
            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Each row's value is written as soon as it is decoded, so if a later row throws, the
            ' earlier rows of this column are already updated.
            .Rows(2).Cells(0).Value = strV

            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            ' Row 3 uses characters 25 to 32, which are registers 806 and 807.
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(3).Cells(0).Value = strV

            ' Row 4 uses characters 33 to 40, which are registers 808 and 809. In general, row r
            ' of a block starting at register B covers registers B + 2r and B + 2r + 1.
            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(4).Cells(0).Value = strV

            ' Row 5 uses characters 41 to 48, which are registers 810 and 811.
            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(5).Cells(0).Value = strV

            ' Row 6 uses characters 49 to 56, which are registers 812 and 813.
            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(6).Cells(0).Value = strV

            ' Row 7 uses characters 57 to 64, which are registers 814 and 815, the last two of the
            ' 16 requested. Anything in the reply after character 64 is never read.
            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' This is the last cell written from the reply to 800, and a later request may replace
            ' sInput.
            .Rows(7).Cells(0).Value = strV


        End With

        '------------------------------------------------------------------------------
        'Alarm

        If Not TimerSearch.Enabled Then Exit Sub


        ' sInput is assigned only inside these two branches. The empty-string start before the
        ' first request is therefore what keeps an unknown protocol from reaching any decoding,
        ' because the first empty check returns.
        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 832 into column 2, rows 0 to 7, with the same byte swap
            ' and word order as the block at 800.
            sInput = Modbus03H_RTU(g_iStation, 832, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' The same two functions serve every block, and only the start register changes
            ' between requests.
            sInput = Modbus03H_ASCII(g_iStation, 832, 16, False)
        End If

        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Slices in this block use the same offsets as the block at 800, each starting at 1 +
            ' 8 × row.
            sA = Mid(sInput, 1, 8)

            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            ' Row 0 here covers registers 832 and 833, which are characters 1 to 8 of this reply.
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Column 2 is filled only after column 0 succeeded. An empty reply at 800 leaves this
            ' column untouched.
            .Rows(0).Cells(2).Value = strV

            ' Row 1 uses characters 9 to 16, which are registers 834 and 835.
            sA = Mid(sInput, 9, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(1).Cells(2).Value = strV

            ' Row 2 uses characters 17 to 24, which are registers 836 and 837.
            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(2).Cells(2).Value = strV


            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            ' Row 3 uses characters 25 to 32, which are registers 838 and 839.
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(3).Cells(2).Value = strV

            ' Row 4 uses characters 33 to 40, which are registers 840 and 841.
            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(4).Cells(2).Value = strV

            ' Row 5 uses characters 41 to 48, which are registers 842 and 843.
            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(5).Cells(2).Value = strV

            ' Row 6 uses characters 49 to 56, which are registers 844 and 845.
            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            .Rows(6).Cells(2).Value = strV

            ' Row 7 uses characters 57 to 64, which are registers 846 and 847, the end of this
            ' 16-register request.
            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' This cell completes column 2. The timer check that follows decides whether column 4
            ' is requested at all.
            .Rows(7).Cells(2).Value = strV


        End With
        '------------------------------------------------------------------------------
        'AutoRange

        If Not TimerSearch.Enabled Then Exit Sub
        'Modbus-TCP定週期存取，由txtHR檔讀取資料
        'Modbus-RTU/ASCII逐筆連續存取，一次讀取一筆
        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 864 into column 4. It is the last block decoded as t2
            ' followed by t3.
            sInput = Modbus03H_RTU(g_iStation, 864, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' The ASCII branch requests the same 16 registers from 864 that the RTU branch does.
            sInput = Modbus03H_ASCII(g_iStation, 864, 16, False)
        End If


        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Row 0 covers registers 864 and 865, which are characters 1 to 8.
            sA = Mid(sInput, 1, 8)

            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            ' Within each register the two bytes are swapped before conversion, so the second byte
            ' received leads each half of the text passed to GetIEEE.
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' For sA = "12345678", this block passes the bits of "34127856", the same as columns 0
            ' and 2.
            strV = GetIEEE(t2 & t3)
            .Rows(0).Cells(4).Value = strV

            sA = Mid(sInput, 9, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 1 comes from registers 866 and 867.
            .Rows(1).Cells(4).Value = strV

            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 2 comes from registers 868 and 869.
            .Rows(2).Cells(4).Value = strV


            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 3 comes from registers 870 and 871.
            .Rows(3).Cells(4).Value = strV

            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 4 comes from registers 872 and 873.
            .Rows(4).Cells(4).Value = strV

            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 5 comes from registers 874 and 875.
            .Rows(5).Cells(4).Value = strV

            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 6 comes from registers 876 and 877.
            .Rows(6).Cells(4).Value = strV

            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t2 & t3)
            ' Row 7 comes from registers 878 and 879 and completes column 4.
            .Rows(7).Cells(4).Value = strV


        End With
        '----------------------------------------------------------------------------
        'Gas

        If Not TimerSearch.Enabled Then Exit Sub

        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 896 into column 6. From here on, each float is
            ' assembled with the second word first.
            sInput = Modbus03H_RTU(g_iStation, 896, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' From this request on, the slicing and the byte swap stay the same, and only the
            ' order in which t2 and t3 are joined changes.
            sInput = Modbus03H_ASCII(g_iStation, 896, 16, False)
        End If


        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Row 0 uses characters 1 to 8, which are registers 896 and 897.
            sA = Mid(sInput, 1, 8)

            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            ' t2 and t3 are built exactly as in the earlier blocks, and the reversal happens only
            ' when they are joined.
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' The word order is reversed compared with the first three blocks. For sA =
            ' "AABBCCDD", the bits come from "DDCC" followed by "BBAA".
            strV = GetIEEE(t3 & t2)
            ' For sA = "12345678", GetIEEE received the bits of "78563412" here, while the first
            ' three blocks would pass "34127856" for the same slice.
            .Rows(0).Cells(6).Value = strV

            sA = Mid(sInput, 9, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' Row 1, from registers 898 and 899, keeps the reversed order. Each row in this block
            ' must use t3 & t2, or it decodes the same bytes differently from its neighbours.
            strV = GetIEEE(t3 & t2)
            .Rows(1).Cells(6).Value = strV

            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 2 comes from registers 900 and 901.
            .Rows(2).Cells(6).Value = strV


            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 3 comes from registers 902 and 903.
            .Rows(3).Cells(6).Value = strV

            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 4 comes from registers 904 and 905.
            .Rows(4).Cells(6).Value = strV

            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 5 comes from registers 906 and 907.
            .Rows(5).Cells(6).Value = strV

            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 6 comes from registers 908 and 909.
            .Rows(6).Cells(6).Value = strV

            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 7 comes from registers 910 and 911 and completes column 6.
            .Rows(7).Cells(6).Value = strV


        End With
        '----------------------------------------------------------------------------
        'Display

        If Not TimerSearch.Enabled Then Exit Sub
        'Modbus-TCP定週期存取，由txtHR檔讀取資料
        'Modbus-RTU/ASCII逐筆連續存取，一次讀取一筆
        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 928 into column 8, decoded as t3 followed by t2.
            sInput = Modbus03H_RTU(g_iStation, 928, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' The reply from 928 fills column 8 only after columns 0, 2, 4 and 6 have been written
            ' in this pass.
            sInput = Modbus03H_ASCII(g_iStation, 928, 16, False)
        End If


        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Row 0 uses characters 1 to 8, which are registers 928 and 929.
            sA = Mid(sInput, 1, 8)

            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' This is the same reversed join as in column 6: for sA = "12345678", the bits of
            ' "78563412" go to GetIEEE.
            strV = GetIEEE(t3 & t2)
            .Rows(0).Cells(8).Value = strV

            sA = Mid(sInput, 9, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 1 comes from registers 930 and 931.
            .Rows(1).Cells(8).Value = strV

            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 2 comes from registers 932 and 933.
            .Rows(2).Cells(8).Value = strV


            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 3 comes from registers 934 and 935.
            .Rows(3).Cells(8).Value = strV

            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 4 comes from registers 936 and 937.
            .Rows(4).Cells(8).Value = strV

            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 5 comes from registers 938 and 939.
            .Rows(5).Cells(8).Value = strV

            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 6 comes from registers 940 and 941.
            .Rows(6).Cells(8).Value = strV

            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 7 comes from registers 942 and 943 and completes column 8.
            .Rows(7).Cells(8).Value = strV


        End With
        '----------------------------------------------------------------------------
        'Integrated , HA)

        If Not TimerSearch.Enabled Then Exit Sub
        'Modbus-TCP定週期存取，由txtHR檔讀取資料
        'Modbus-RTU/ASCII逐筆連續存取，一次讀取一筆
        If g_sProtocol = "RTU" Then
            ' This reads 16 registers from 960 into column 10, decoded as t3 followed by t2. It is
            ' the last request of the pass.
            sInput = Modbus03H_RTU(g_iStation, 960, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            ' The ASCII branch asks for the same 16 registers starting at 960.
            sInput = Modbus03H_ASCII(g_iStation, 960, 16, False)
        End If


        '------------------------------------------------------------------------
        If sInput = "" Then Return
        '------------------------------------------------------------------------
        With Me.GridAI3

            ' Row 0 uses characters 1 to 8, which are registers 960 and 961.
            sA = Mid(sInput, 1, 8)

            '------------------------------------------------------------------------------------------
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            ' The join is reversed again here, as in columns 6 and 8.
            strV = GetIEEE(t3 & t2)
            ' Column 10 is updated only when all five earlier requests returned a non-empty reply
            ' and the timer stayed enabled throughout.
            .Rows(0).Cells(10).Value = strV

            sA = Mid(sInput, 9, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 1 comes from registers 962 and 963.
            .Rows(1).Cells(10).Value = strV

            sA = Mid(sInput, 17, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 2 comes from registers 964 and 965.
            .Rows(2).Cells(10).Value = strV


            '------------------------------------------------------------------------------------------

            sA = Mid(sInput, 25, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 3 comes from registers 966 and 967.
            .Rows(3).Cells(10).Value = strV

            sA = Mid(sInput, 33, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 4 comes from registers 968 and 969.
            .Rows(4).Cells(10).Value = strV

            sA = Mid(sInput, 41, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 5 comes from registers 970 and 971.
            .Rows(5).Cells(10).Value = strV

            sA = Mid(sInput, 49, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 6 comes from registers 972 and 973.
            .Rows(6).Cells(10).Value = strV

            sA = Mid(sInput, 57, 8)
            b1 = Mid(sA, 1, 2)
            b2 = Mid(sA, 3, 2)
            b3 = Mid(sA, 5, 2)
            b4 = Mid(sA, 7, 2)
            t2 = HexToBin(b2 + b1)
            t3 = HexToBin(b4 + b3)

            strV = GetIEEE(t3 & t2)
            ' Row 7 takes registers 974 and 975, the last of the 96 registers read across the six
            ' requests. The method then returns with nothing else changed, and a later call starts
            ' again at register 800.
            .Rows(7).Cells(10).Value = strV


        End With


        '---------------------------------------------------------------------
    End Sub
#End Region
End Class
