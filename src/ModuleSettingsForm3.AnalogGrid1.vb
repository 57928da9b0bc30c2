' Fills the eight-row analog grid GridAI1 from a Modbus device by issuing six function 03H
' register reads of eight registers each, at addresses 0, &H60, &H70, &H80, &H90 and &HA0. Each
' read's reply fills one even-numbered column (0, 2, 4, 6, 8, 10), one register per row. Protocol,
' station number and decimal separator come from shared globals, and g_sLog is set to a block
' label before every request. The TimerSearch check before each block lets a read sequence stop
' partway, leaving the columns already filled in place.
Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the six reads in a fixed order, with no retries. An empty reply ends the method at
    ''' once, so later columns keep whatever they showed before.
    ''' </summary>
    Private Sub ReadGridAI1()

        ' When the key holds this literal, no grid cell is touched and control jumps straight to
        ' the label at the end.
        If g_sJasonKey = "JasonKey" Then GoTo IgnoreCommand

        ' Any error text other than "OK" blanks every even-indexed column in every row, which are
        ' the columns the reads below write. Odd columns are never changed here. The method then
        ' returns without sending a request.
        If g_strErrMessage <> "OK" Then
            With GridAI1
                For row As Integer = 0 To .RowCount - 1
                    For col As Integer = 0 To .ColumnCount - 1
                        If col Mod 2 = 0 Then .Rows(row).Cells(col).Value = ""
                    Next col
                Next row
            End With
            Exit Sub
        End If

        Dim sData As String = ""
        Dim sValue As Object

        ' Checked again before each block. Disabling TimerSearch mid-sequence keeps the columns
        ' already written and skips the rest.
        If TimerSearch.Enabled = False Then Exit Sub

        ' The label is characters 2 to 5 of the group box caption plus "Grid1" to "Grid6",
        ' matching the block that follows.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid1"

        ' Only "RTU" and "ASCII" issue a request. With any other value sData stays empty and the
        ' check below ends the method.
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 0, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 0, 8, False)
        End If

        ' An empty reply means nothing usable came back, so the whole method stops here rather
        ' than only skipping this block.
        If sData = "" Then Exit Sub

        ' The reply is parsed as four hex characters per register. Row n takes characters 4n+1 to
        ' 4n+4, so row 0 uses 1 to 4 and row 7 uses 29 to 32. For example, "00FA" becomes
        ' Val("&H00FA") = 250, stored as a plain number.
        With GridAI1
            sValue = Mid(sData, 1, 4)
            .Rows(0).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 17, 4)
            .Rows(4).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 21, 4)
            .Rows(5).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 25, 4)
            .Rows(6).Cells(0).Value = Val("&H" & sValue)
            sValue = Mid(sData, 29, 4)
            .Rows(7).Cells(0).Value = Val("&H" & sValue)
        End With
        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid2"
        If g_sProtocol = "RTU" Then
            ' Second block: eight registers from address &H60 fill column 2, with the same
            ' four-character slicing and no scaling.
            sData = Modbus03H_RTU(g_iStation, &H60, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &H60, 8, False)
        End If

        If sData = "" Then Exit Sub

        With GridAI1
            sValue = Mid(sData, 1, 4)
            .Rows(0).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 17, 4)
            .Rows(4).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 21, 4)
            .Rows(5).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 25, 4)
            .Rows(6).Cells(2).Value = Val("&H" & sValue)
            sValue = Mid(sData, 29, 4)
            .Rows(7).Cells(2).Value = Val("&H" & sValue)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid3"

        If g_sProtocol = "RTU" Then
            ' Third block: registers from &H70 fill column 4, unscaled.
            sData = Modbus03H_RTU(g_iStation, &H70, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &H70, 8, False)
        End If

        If sData = "" Then Exit Sub

        With GridAI1
            sValue = Mid(sData, 1, 4)
            .Rows(0).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 5, 4)
            .Rows(1).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 9, 4)
            .Rows(2).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 13, 4)
            .Rows(3).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 17, 4)
            .Rows(4).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 21, 4)
            .Rows(5).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 25, 4)
            .Rows(6).Cells(4).Value = Val("&H" & sValue)
            sValue = Mid(sData, 29, 4)
            .Rows(7).Cells(4).Value = Val("&H" & sValue)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid4"

        If g_sProtocol = "RTU" Then
            ' Fourth block: registers from &H80 fill column 6, each divided by 10 and shown with
            ' one decimal place.
            sData = Modbus03H_RTU(g_iStation, &H80, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &H80, 8, False)
        End If

        If sData = "" Then Exit Sub

        With GridAI1
            sValue = Mid(sData, 1, 4)
            ' Dividing by 10 gives a Double, which is handled as text from here on. If its text
            ' has no decimal separator, a separator and "0" are appended. For example, "00FA"
            ' gives 250 / 10 = 25, shown as "25" plus the separator plus "0", while "00F9" gives
            ' 24.9, which already has one. This assumes g_sDecimalSeparator matches the separator
            ' used when the number is turned into text; otherwise the suffix is appended even to
            ' fractional values.
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(0).Cells(6).Value = sValue
            sValue = Mid(sData, 5, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(1).Cells(6).Value = sValue
            sValue = Mid(sData, 9, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(2).Cells(6).Value = sValue
            sValue = Mid(sData, 13, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(3).Cells(6).Value = sValue
            sValue = Mid(sData, 17, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(4).Cells(6).Value = sValue
            sValue = Mid(sData, 21, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(5).Cells(6).Value = sValue
            sValue = Mid(sData, 25, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(6).Cells(6).Value = sValue
            sValue = Mid(sData, 29, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(7).Cells(6).Value = sValue
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid5"

        If g_sProtocol = "RTU" Then
            ' Fifth block: registers from &H90 fill column 8 with the same divide-by-10,
            ' one-decimal formatting as column 6.
            sData = Modbus03H_RTU(g_iStation, &H90, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &H90, 8, False)
        End If

        If sData = "" Then Exit Sub

        With GridAI1
            sValue = Mid(sData, 1, 4)
            ' Same formatting step as in the fourth block. For example, "0001" gives 0.1, which
            ' already contains a separator and is kept as is.
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(0).Cells(8).Value = sValue
            sValue = Mid(sData, 5, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(1).Cells(8).Value = sValue
            sValue = Mid(sData, 9, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(2).Cells(8).Value = sValue
            sValue = Mid(sData, 13, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(3).Cells(8).Value = sValue
            sValue = Mid(sData, 17, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(4).Cells(8).Value = sValue
            sValue = Mid(sData, 21, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(5).Cells(8).Value = sValue
            sValue = Mid(sData, 25, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(6).Cells(8).Value = sValue
            sValue = Mid(sData, 29, 4)
            sValue = Val("&H" & sValue) / 10
            If InStr(sValue, g_sDecimalSeparator) = 0 Then sValue = sValue & g_sDecimalSeparator & "0"
            .Rows(7).Cells(8).Value = sValue
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid6"

        If g_sProtocol = "RTU" Then
            ' Sixth block: registers from &HA0 fill column 10.
            sData = Modbus03H_RTU(g_iStation, &HA0, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &HA0, 8, False)
        End If

        If sData = "" Then Exit Sub

        With GridAI1
            sValue = Mid(sData, 1, 4)
            ' Divided by 100 and stored as a number, with no decimal padding. For example, "04D2"
            ' gives 1234 / 100 = 12.34, but "0064" gives just 1.
            .Rows(0).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 5, 4)
            .Rows(1).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 9, 4)
            .Rows(2).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 13, 4)
            .Rows(3).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 17, 4)
            .Rows(4).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 21, 4)
            .Rows(5).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 25, 4)
            .Rows(6).Cells(10).Value = Val("&H" & sValue) / 100
            sValue = Mid(sData, 29, 4)
            .Rows(7).Cells(10).Value = Val("&H" & sValue) / 100
        End With

' Jump target for the key check at the top. Reaching it directly skips every read and grid update.
IgnoreCommand:

    End Sub

End Class
