' Fills the grid GridAI1 by polling a device with Modbus function 03. It makes six reads of four
' holding registers each, at start addresses 0, 96, 112, 128, 144 and 160, and writes the results
' into the even columns 0 through 10 of rows 0 to 3. Each read goes through the TCP, RTU or ASCII
' helper chosen by _useTcp and g_sProtocol. Each register in the response is four hex characters,
' decoded with Val. The routine stops early when TimerSearch is disabled between reads or a read
' returns nothing, leaving later columns untouched, so a refresh can be partial.
Option Strict Off
Option Explicit On

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rows map to the four registers of a block and columns map to blocks. Odd columns are never
    ''' written here, so they keep whatever else the form puts in them.
    ''' </summary>
    Private Sub ReadGridAI1()
        Dim strScratch As String
        Dim strScratch2 As String
        Dim i As Integer
        Dim j As Integer
        ' When the global key holds this exact literal, the routine returns before any bus traffic
        ' and the grid stays as it was.
        If g_sGartatiaKey = "GartatiaKey" Then
            'Do not go to PLC
            Exit Sub
        End If
        ' Any stored error message other than "OK" blanks every even column of every row, which
        ' are the same cells the reads below fill, and skips polling entirely.
        If g_strErrMessage <> "OK" Then
            With GridAI1
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then
                            .Rows(i).Cells(j).Value = ""
                        End If
                    Next 'J
                Next 'I
            End With
            Exit Sub
        End If
        ' Clearing the response first matters when _useTcp is False and g_sProtocol is neither RTU
        ' nor ASCII: no helper runs, the check after the first read exits, and later blocks never
        ' reuse a stale response.
        strScratch2 = vbNullString
        ' This check is repeated before every block, so disabling the timer mid-cycle stops
        ' polling after the current read and leaves the remaining columns unchanged.
        If TimerSearch.Enabled = False Then Exit Sub
        ' The log tag joins characters 2 to 5 of the group caption with a grid suffix. Only the
        ' first two blocks set it, so the reads from the third block onward log under the "Grid2"
        ' tag.
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid1"
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 0, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 0, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 0, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            ' Registers arrive as consecutive four-character hex groups, so register n of a block
            ' (counting from 0) starts at character 4n+1. For example, "001E" becomes
            ' Val("&H001E") = 30.
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(0).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(0).Value = Val("&H" & strScratch)
        End With
        '*** I1
        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid2"
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 96, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 96, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 96, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(2).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(2).Value = Val("&H" & strScratch)
        End With
        '*** I2
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 112, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 112, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 112, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            .Rows.Item(0).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(4).Value = Val("&H" & strScratch)
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(4).Value = Val("&H" & strScratch)
        End With
        '*** Pmax
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 128, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 128, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 128, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' With Option Strict Off the Double quotient is converted to text using the current
            ' culture. A raw 250 (hex 00FA) becomes "25", and the next line appends the separator
            ' and a zero to give "25.0". A raw 251 already reads "25.1" and is left alone.
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(0).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 5, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(1).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 9, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(2).Cells.Item(6).Value = strScratch
            strScratch = Mid$(strScratch2, 13, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(3).Cells.Item(6).Value = strScratch
        End With
        '*** Pset
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 144, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 144, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 144, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' This block uses the same divide-by-ten scaling and one-decimal formatting as the
            ' block before it, written to column 8.
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(0).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 5, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(1).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 9, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(2).Cells.Item(8).Value = strScratch
            strScratch = Mid$(strScratch2, 13, 4)
            strScratch = Val("&H" & strScratch) / 10
            If InStr(strScratch, g_sDecimalSeparator) = 0 Then strScratch = strScratch & g_sDecimalSeparator & "0"
            .Rows.Item(3).Cells.Item(8).Value = strScratch
        End With
        '*** Preg
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            strScratch2 = Modbus03H_TCP(g_iStation, 160, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                strScratch2 = Modbus03H_RTU(g_iStation, 160, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                strScratch2 = Modbus03H_ASCII(g_iStation, 160, 4, False)
            End If
        End If
        If strScratch2 = vbNullString Then Exit Sub
        With GridAI1
            strScratch = Mid$(strScratch2, 1, 4)
            ' This block is scaled by 100 and stored as a number with no forced formatting. Hex
            ' 04D2 (1234) shows as 12.34, while 1200 shows as 12.
            .Rows.Item(0).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 5, 4)
            .Rows.Item(1).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 9, 4)
            .Rows.Item(2).Cells.Item(10).Value = Val("&H" & strScratch) / 100
            strScratch = Mid$(strScratch2, 13, 4)
            .Rows.Item(3).Cells.Item(10).Value = Val("&H" & strScratch) / 100
        End With
        '*** kv
    End Sub
End Class
