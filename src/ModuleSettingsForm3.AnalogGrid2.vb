' Reads six blocks of sixteen registers from the station in g_iStation and writes the 48 values
' GetIEEE produces into the even columns of GridAI2. ReadGridAI2 first checks two pieces of shared
' module state. It then sends one request per block through the RTU or ASCII helper chosen by
' g_sProtocol. Each reply is cut into eight eight-character slices; each slice is split into two
' four-character words, passed through HexToBin, joined and handed to GetIEEE. Each block fills
' one column, rows 0 to 7, in a fixed order, and the routine stops at the first empty reply or
' when TimerSearch is off, so any later columns keep their old text.
Imports System.Text

Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects GridAI2 to have at least eight rows and eleven columns, because it writes Rows(0) to
    ''' Rows(7) and Cells(0) to Cells(10) directly, and an index outside the grid raises
    ''' ArgumentOutOfRangeException. It reads g_sGartatiaKey, g_strErrMessage, g_sProtocol,
    ''' g_iStation and TimerSearch, all held outside this routine. It writes only grid cells and
    ''' returns nothing.
    ''' </summary>
    Private Sub ReadGridAI2()
        ' Declared As Object, so the Mid and HexToBin calls on them are late bound; each holds a
        ' slice of the reply and then that slice's HexToBin result, and the same variables are
        ' reused for every value in every block.
        Dim strValue, strWord1, strWord2 As Object
        Dim strIEEE As String
        Dim strCommand As String

        ' Used only by the clearing loop in the error branch.
        Dim i, j As Integer

        ' When the key holds this exact literal, the routine returns before touching the grid or
        ' sending any request, so every cell keeps whatever it showed last.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' Any text other than exactly "OK" skips all six requests and blanks the grid's value
        ' columns instead.
        If g_strErrMessage <> "OK" Then
            With GridAI2
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Only even-numbered columns are blanked, which are the columns 0, 2, 4,
                        ' 6, 8 and 10 that the reads below fill, so the odd columns keep their
                        ' contents; a grid with more columns would also have columns 12, 14 and so
                        ' on blanked.
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next
                Next
            End With
            ' No request is sent on this pass while the error text stays different from "OK".
            Exit Sub
        End If

        ' Reset so that a g_sProtocol value other than "RTU" or "ASCII" leaves it empty and the
        ' first block exits at the empty check.
        strCommand = ""

        'Address 960~967
        If TimerSearch.Enabled = False Then Exit Sub
        ' The TimerSearch check just above is repeated before every block, so turning the timer
        ' off while this runs stops the routine between requests and leaves the remaining columns
        ' as they were. This first block starts at 608 with a count of 16; the later blocks start
        ' at 640, 672, 704, 736 and 768, each 32 above the one before.
        If g_sProtocol = "RTU" Then
            ' Both helpers get identical arguments (station, start, count, False); only the helper
            ' called differs, chosen by an exact match on g_sProtocol.
            strCommand = Modbus03H_RTU(g_iStation, 608, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 608, 16, False)
        End If
        ' An empty reply ends the whole routine, not just this block, so columns 2 to 10 keep
        ' their old values. A non-empty reply is expected to hold at least 64 characters, sixteen
        ' words of four; Mid returns a shorter or empty string past the end, and that shorter
        ' string is what HexToBin would then receive.
        If strCommand = "" Then Exit Sub

        With GridAI2
            ' Row k of each column takes characters 8k+1 to 8k+8 of the reply: row 0 uses 1 to 8,
            ' row 1 uses 9 to 16, and so on up to row 7 at 57 to 64.
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            ' The eight characters split into a first and a second four-character word, which are
            ' converted separately before being joined.
            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' For columns 0, 2 and 4 the second word goes in front, so a slice "AAAABBBB" is
            ' passed as HexToBin("BBBB") & HexToBin("AAAA"), and the string GetIEEE returns is
            ' stored in the cell unchanged.
            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(0).Cells(0).Value = strIEEE


            'Address 970~977
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 1 of column 0 takes characters 9 to 16, the third and fourth words of the reply.
            .Rows(1).Cells(0).Value = strIEEE

            'Address 980~987
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 2 takes characters 17 to 24, words five and six.
            .Rows(2).Cells(0).Value = strIEEE

            'Address 990~997
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 3 takes characters 25 to 32, words seven and eight.
            .Rows(3).Cells(0).Value = strIEEE

            'Address 1000~1007
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 4 takes characters 33 to 40.
            .Rows(4).Cells(0).Value = strIEEE

            'Address 1010~1017
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 5 takes characters 41 to 48.
            .Rows(5).Cells(0).Value = strIEEE

            'Address 1020~1027
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 6 takes characters 49 to 56.
            .Rows(6).Cells(0).Value = strIEEE


            'Address 1030~1037 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 7 takes characters 57 to 64, the last two of the sixteen words, so it is the
            ' first cell to get an empty slice when a reply is shorter than 64 characters.
            .Rows(7).Cells(0).Value = strIEEE

        End With

        '----------------------------------------------

        'Address 1040~1047
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The second block starts at 640 and fills column 2 with the same slicing and the same
            ' swapped word order as column 0.
            strCommand = Modbus03H_RTU(g_iStation, 640, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 640, 16, False)
        End If
        ' Exiting here leaves columns 4 to 10 with old values while column 0 already holds new
        ' ones, so the grid can show values from different passes side by side.
        If strCommand = "" Then Exit Sub

        With GridAI2
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' Word order is still second-then-first here, matching column 0.
            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(0).Cells(2).Value = strIEEE


            'Address 1050~1057
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(1).Cells(2).Value = strIEEE

            'Address 1060~1067
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 2 of column 2, characters 17 to 24.
            .Rows(2).Cells(2).Value = strIEEE

            'Address 1070~1077
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(3).Cells(2).Value = strIEEE

            'Address 1080~1087
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(4).Cells(2).Value = strIEEE

            'Address 1090~1097
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(5).Cells(2).Value = strIEEE

            'Address 1100~1107
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(6).Cells(2).Value = strIEEE


            'Address 1110~1117 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Last value of the second block, characters 57 to 64.
            .Rows(7).Cells(2).Value = strIEEE

        End With

        '----------------------------------------------

        'Address 1120~1127
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The third block starts at 672 and fills column 4, still with the swapped word order.
            strCommand = Modbus03H_RTU(g_iStation, 672, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 672, 16, False)
        End If
        ' An empty reply here leaves columns 6, 8 and 10 unchanged.
        If strCommand = "" Then Exit Sub

        With GridAI2
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' Swapped order, as in columns 0 and 2.
            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(0).Cells(4).Value = strIEEE


            'Address 1130~1137
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(1).Cells(4).Value = strIEEE

            'Address 1140~1147
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(2).Cells(4).Value = strIEEE

            'Address 1150~1157
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Row 3 of column 4, characters 25 to 32.
            .Rows(3).Cells(4).Value = strIEEE

            'Address 1160~1167
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(4).Cells(4).Value = strIEEE

            'Address 1170~1177
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(5).Cells(4).Value = strIEEE

            'Address 1180~1187
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            .Rows(6).Cells(4).Value = strIEEE


            'Address 1190~1197 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord2 & strWord1)
            ' Last value of the third block and the last cell that uses the swapped order.
            .Rows(7).Cells(4).Value = strIEEE

        End With

        '----------------------------------------------

        'Address 1200~1207
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The fourth block starts at 704 and fills column 6.
            strCommand = Modbus03H_RTU(g_iStation, 704, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 704, 16, False)
        End If
        ' An empty reply here leaves columns 8 and 10 unchanged.
        If strCommand = "" Then Exit Sub

        With GridAI2
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' From this block on the words keep their received order, so "AAAABBBB" becomes
            ' HexToBin("AAAA") & HexToBin("BBBB"). This is the reverse of columns 0, 2 and 4, so
            ' the same eight characters give GetIEEE a different input there unless the two words
            ' are equal.
            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(0).Cells(6).Value = strIEEE


            'Address 1210~1217
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(1).Cells(6).Value = strIEEE

            'Address 1220~1227
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(2).Cells(6).Value = strIEEE

            'Address 1230~1237
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Row 3 of column 6, characters 25 to 32, first word first.
            .Rows(3).Cells(6).Value = strIEEE

            'Address 1240~1247
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(4).Cells(6).Value = strIEEE

            'Address 1250~1257
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(5).Cells(6).Value = strIEEE

            'Address 1260~1267
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(6).Cells(6).Value = strIEEE


            'Address 1270~1277 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Row 7 of column 6, characters 57 to 64.
            .Rows(7).Cells(6).Value = strIEEE

        End With

        '----------------------------------------------

        'Address 1280~1287
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The fifth block starts at 736 and fills column 8 in received word order.
            strCommand = Modbus03H_RTU(g_iStation, 736, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 736, 16, False)
        End If
        ' An empty reply here leaves only columns 8 and 10 unchanged.
        If strCommand = "" Then Exit Sub

        With GridAI2
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' Same order as column 6: first word, then second.
            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(0).Cells(8).Value = strIEEE


            'Address 1290~1297
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(1).Cells(8).Value = strIEEE

            'Address 1300~1307
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(2).Cells(8).Value = strIEEE

            'Address 1310~1317
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(3).Cells(8).Value = strIEEE

            'Address 1320~1327
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Row 4 of column 8, characters 33 to 40.
            .Rows(4).Cells(8).Value = strIEEE

            'Address 1330~1337
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(5).Cells(8).Value = strIEEE

            'Address 1340~1347
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(6).Cells(8).Value = strIEEE


            'Address 1350~1357 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Last value of the fifth block.
            .Rows(7).Cells(8).Value = strIEEE

        End With

        '----------------------------------------------

        'Address 1360~1367
        If TimerSearch.Enabled = False Then Exit Sub
        If g_sProtocol = "RTU" Then
            ' The sixth and last block starts at 768, the highest start used here, and fills
            ' column 10.
            strCommand = Modbus03H_RTU(g_iStation, 768, 16, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 768, 16, False)
        End If
        ' An empty reply here leaves only column 10 with its old values.
        If strCommand = "" Then Exit Sub

        With GridAI2
            strValue = Microsoft.VisualBasic.Left(strCommand, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            ' Received word order, as in columns 6 and 8.
            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(0).Cells(10).Value = strIEEE


            'Address 1370~1377
            strValue = Mid(strCommand, 9, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(1).Cells(10).Value = strIEEE

            'Address 1380~1387
            strValue = Microsoft.VisualBasic.Mid(strCommand, 17, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(2).Cells(10).Value = strIEEE

            'Address 1390~1397
            strValue = Mid(strCommand, 25, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(3).Cells(10).Value = strIEEE

            'Address 1400~1407
            strValue = Mid(strCommand, 33, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Row 4 of column 10, characters 33 to 40.
            .Rows(4).Cells(10).Value = strIEEE

            'Address 1410~1417
            strValue = Mid(strCommand, 41, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(5).Cells(10).Value = strIEEE

            'Address 1420~1427
            strValue = Mid(strCommand, 49, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            .Rows(6).Cells(10).Value = strIEEE


            'Address 1430~1437 
            strValue = Mid(strCommand, 57, 8)

            strWord1 = Microsoft.VisualBasic.Mid(strValue, 1, 4)
            strWord2 = Microsoft.VisualBasic.Mid(strValue, 5, 4)

            strWord1 = HexToBin(strWord1)
            strWord2 = HexToBin(strWord2)

            strIEEE = GetIEEE(strWord1 & strWord2)
            ' Final write; after it the routine ends with all 48 target cells updated on this pass
            ' and nothing else changed.
            .Rows(7).Cells(10).Value = strIEEE

        End With

    End Sub

End Class
