' ReadGridAI1 polls one Modbus station with function 03H reads of eight registers each, from start
' addresses 0, 96, 112, 128, 144 and 160, and fills one even-numbered column of GridAI1 per read,
' one row per register. The reply is handled as hex text of four characters per register and
' decoded with Val("&H" ...). Columns 0, 2 and 4 show raw values, columns 6 and 8 show tenths
' padded to one decimal digit, and column 10 shows hundredths. Before each read it rechecks
' TimerSearch and sets g_sLog to a tag for that block; a disabled timer or an empty reply ends the
' sweep early.
Imports System.Threading
Imports System.IO.Ports
Imports Microsoft.Office.Interop

Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

#Region " Funcoes de Select dos dados em Modbus dos Modulos de AD, DA ou Strain "
    ''' <summary>
    ''' Called with no arguments and returns nothing; all input comes from the shared globals
    ''' (g_iStation, g_sProtocol, g_strErrMessage) and all output goes into GridAI1 cells and
    ''' g_sLog.
    ''' </summary>
    Private Sub ReadGridAI1()
        Dim sData As Object
        Dim sRet As String

        ' When g_sGartatiaKey holds "GartatiaKey", returns at once without touching the grid or
        ' the bus.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            ' When the last error text is anything other than "OK", no read is made; instead every
            ' even column (y Mod 2 = 0, so 0, 2, 4, 6, 8, 10, the same columns the reads fill) is
            ' blanked in every row, while odd columns keep their contents.
            With GridAI1
                For i As Integer = 0 To .RowCount - 1
                    For y As Integer = 0 To .ColumnCount - 1
                        If y Mod 2 = 0 Then
                            .Rows(i).Cells(y).Value = "" 'Inicializacao Fora da area de troca
                        End If
                    Next y
                Next i
            End With
            Exit Sub
        End If

        ' Starting from an empty reply means that if g_sProtocol is neither "RTU" nor "ASCII", no
        ' read happens and the empty check below exits.
        sRet = ""
        ' Checked before every block so that disabling TimerSearch stops the sweep between reads;
        ' blocks not yet reached keep their previous cell values.
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' The tag takes four characters of the group box caption starting at its second character
        ' and appends the block name, so each read is labelled Grid1 to Grid6 in order.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid1"
        If g_sProtocol = "RTU" Then
            ' First block: eight registers from address 0, landing in column 0 rows 0 to 7.
            sRet = Modbus03H_RTU(g_iStation, 0, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 0, 8, False)
        End If
        ' An empty reply abandons the rest of the sweep rather than skipping to the next block, so
        ' later columns are left as they were.
        If sRet = "" Then
            Exit Sub
        End If

        'AI 0 - 3
        With GridAI1
            ' Mid is 1-based and each register takes four hex characters, so register n of the
            ' block starts at position 4n+1; for example a reply starting "00FA" puts
            ' Val("&H00FA") = 250 in row 0.
            sData = Mid(sRet, 1, 4)
            .Rows(0).Cells(0).Value = Val("&H" & sData)    'Tempetura Master 1
            sData = Mid(sRet, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" & sData)    'Umidade Master 1
            sData = Mid(sRet, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" & sData)    'Consumo Master 1
            sData = Mid(sRet, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" & sData)   'Pressao Master 1

            sData = Mid(sRet, 17, 4)
            .Rows(4).Cells(0).Value = Val("&H" & sData)   'Tempetura Master 2
            sData = Mid(sRet, 21, 4)
            .Rows(5).Cells(0).Value = Val("&H" & sData)   'Umidade Master 2
            sData = Mid(sRet, 25, 4)
            .Rows(6).Cells(0).Value = Val("&H" & sData)    'Consumo Master 2
            sData = Mid(sRet, 29, 4)
            .Rows(7).Cells(0).Value = Val("&H" & sData)   'Pressao Master 2

        End With

        '---------------------------------------------------------------------------------------
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' Second block, addresses 96 to 103, goes into column 2 with the same row order as column
        ' 0.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid2"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 96, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 96, 8, False)
        End If
        If sRet = "" Then
            Exit Sub
        End If

        'AI 16 - 19
        With GridAI1
            sData = Mid(sRet, 1, 4)
            .Rows(0).Cells(2).Value = Val("&H" & sData)    'Temperatura Master 1
            sData = Mid(sRet, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" & sData)    'Umidade Master 1
            sData = Mid(sRet, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" & sData)    'Consumo Master 1
            sData = Mid(sRet, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" & sData)   'Pressao Master 1

            sData = Mid(sRet, 17, 4)
            .Rows(4).Cells(2).Value = Val("&H" & sData)   ' Temperatura Master 2
            sData = Mid(sRet, 21, 4)
            .Rows(5).Cells(2).Value = Val("&H" & sData)   ' Umidade Master 2
            sData = Mid(sRet, 25, 4)
            .Rows(6).Cells(2).Value = Val("&H" & sData)   ' Consumo  Master 2
            sData = Mid(sRet, 29, 4)
            .Rows(7).Cells(2).Value = Val("&H" & sData)   ' Pressao Master 2
        End With

        '---------------------------------------------------------------------------------------
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' Third block, addresses 112 to 119, goes into column 4 as raw decoded values.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid3"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 112, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 112, 8, False)
        End If
        If sRet = "" Then
            Exit Sub
        End If

        With GridAI1
            sData = Mid(sRet, 1, 4)
            .Rows(0).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 5, 4)
            .Rows(1).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 9, 4)
            .Rows(2).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 13, 4)
            .Rows(3).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 17, 4)
            .Rows(4).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 21, 4)
            .Rows(5).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 25, 4)
            .Rows(6).Cells(4).Value = Val("&H" & sData)
            sData = Mid(sRet, 29, 4)
            .Rows(7).Cells(4).Value = Val("&H" & sData)
        End With

        '---------------------------------------------------------------------------------------
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' Fourth block, addresses 128 to 135, is shown in column 6 as tenths.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid4"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 128, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 128, 8, False)
        End If
        If sRet = "" Then
            Exit Sub
        End If

        'AI 64 - 67
        With GridAI1
            sData = Mid(sRet, 1, 4)
            ' sData is an Object, so the division stores a Double in it, and InStr then works on
            ' its text form; the next check looks for g_sDecimalSeparator in that text.
            sData = Val("&H" & sData) / 10
            ' A whole result has no separator, so one digit is appended: raw "00FA" gives 250 / 10
            ' = 25, which becomes "25" & g_sDecimalSeparator & "0", while raw "00FB" gives 25.1
            ' and is left alone. Every cell in this column then shows exactly one decimal digit
            ' when the separators match.
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            ' The cell receives the padded text, not a number, unlike columns 0, 2 and 4.
            .Rows(0).Cells(6).Value = sData
            sData = Mid(sRet, 5, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(1).Cells(6).Value = sData
            sData = Mid(sRet, 9, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(2).Cells(6).Value = sData
            sData = Mid(sRet, 13, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(3).Cells(6).Value = sData
            sData = Mid(sRet, 17, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(4).Cells(6).Value = sData
            sData = Mid(sRet, 21, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(5).Cells(6).Value = sData
            sData = Mid(sRet, 25, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(6).Cells(6).Value = sData
            sData = Mid(sRet, 29, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(7).Cells(6).Value = sData
        End With

        '---------------------------------------------------------------------------------------
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' Fifth block, addresses 144 to 151, is shown in column 8 with the same tenths formatting
        ' and padding as column 6.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid5"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 144, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 144, 8, False)
        End If
        If sRet = "" Then
            Exit Sub
        End If

        'AI 80 - 83
        With GridAI1
            sData = Mid(sRet, 1, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(0).Cells(8).Value = sData
            sData = Mid(sRet, 5, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(1).Cells(8).Value = sData
            sData = Mid(sRet, 9, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(2).Cells(8).Value = sData
            sData = Mid(sRet, 13, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(3).Cells(8).Value = sData
            sData = Mid(sRet, 17, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(4).Cells(8).Value = sData
            sData = Mid(sRet, 21, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(5).Cells(8).Value = sData
            sData = Mid(sRet, 25, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(6).Cells(8).Value = sData
            sData = Mid(sRet, 29, 4)
            sData = Val("&H" & sData) / 10
            If InStr(sData, g_sDecimalSeparator) = 0 Then
                sData = sData & g_sDecimalSeparator & "0"
            End If
            .Rows(7).Cells(8).Value = sData
        End With

        '---------------------------------------------------------------------------------------
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' Sixth and last block, addresses 160 to 167, goes into column 10.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid6"
        If g_sProtocol = "RTU" Then
            sRet = Modbus03H_RTU(g_iStation, 160, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRet = Modbus03H_ASCII(g_iStation, 160, 8, False)
        End If
        If sRet = "" Then
            Exit Sub
        End If

        'Sp 160 - sp 163
        With GridAI1
            sData = Mid(sRet, 1, 4)
            ' Hundredths are stored as the Double itself with no padding, so raw 1250 shows as
            ' 12.5 and raw 1200 as 12, unlike the one-digit formatting of columns 6 and 8.
            .Rows(0).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 5, 4)
            .Rows(1).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 9, 4)
            .Rows(2).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 13, 4)
            .Rows(3).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 17, 4)
            .Rows(4).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 21, 4)
            .Rows(5).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 25, 4)
            .Rows(6).Cells(10).Value = Val("&H" & sData) / 100
            sData = Mid(sRet, 29, 4)
            .Rows(7).Cells(10).Value = Val("&H" & sData) / 100
        End With

    End Sub

#End Region

End Class
