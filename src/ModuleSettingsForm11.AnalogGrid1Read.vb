' Reads six blocks of eight Modbus holding registers from the device at g_iStation and writes them
' into GridAI1, one block per even column (0, 2, 4, 6, 8, 10) and one register per row 0 to 7.
' ReadGridAI1 first checks global state: an error message blanks the value columns, and a dropped
' TCP client is closed and reconnected. Before each block it checks TimerSearch, and it stops on
' an empty reply, so stopping the timer or a failed read leaves the later columns with their
' previous values. _useTcp picks TCP or RTU for each read, while g_iStation, g_sLog and
' g_sDecimalSeparator are shared globals.
Partial Public Class ModuleSettingsForm11
    Inherits Form

    Private Sub ReadGridAI1()
        Dim sValue As String
        Dim Temp As String
        Dim sLabel As String

        ' Leaves the grid untouched when the key still holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' Any error message other than "OK" clears the cells and returns without polling.
        If g_strErrMessage <> "OK" Then
            With GridAI1
                For r As Integer = 0 To .RowCount - 1
                    For c As Integer = 0 To .ColumnCount - 1
                        ' Only even columns are cleared because those are the columns the reads
                        ' below fill; the odd columns are never written here.
                        If c Mod 2 = 0 Then
                            .Item(c, r).Value = ""
                        End If
                    Next c
                Next r
            End With
            Exit Sub
        End If

        sValue = ""
        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                ' When the TCP client reports it is not connected, it is closed and released
                ' before ConnectTcpClient is called with the parent node text and g_sServerIP.
                If g_strErrMessage <> "OK" OrElse g_TcpClient.Connected = False Then
                    g_TcpClient.Close()
                    g_TcpClient = Nothing
                    Temp = ConnectTcpClient(g_SelectedNode.Parent.Text, g_sServerIP, False)
                End If
            End If
        End If

        ' This check is repeated before every block, so disabling TimerSearch while a read is in
        ' progress stops the routine before the next request is sent.
        If TimerSearch.Enabled = False Then Exit Sub
        ' Characters 2 to 5 of the group box caption plus "Grid1" become the log tag for the next
        ' read; only the first two reads set it, so the later four reads run with the "Grid2" tag.
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid1"
        If _useTcp = True Then
            ' Function 03 reads holding registers. The arguments are the station, the start
            ' register (0 here) and a count of 8, and the reply is parsed as 4-character hex
            ' fields starting at position 1.
            sValue = Modbus03H_TCP(g_iStation, 0, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 0, 8, False)
        End If
        ' An empty reply ends the routine before any cell in this block is written.
        If sValue = "" Then Exit Sub
        With GridAI1
            ' Register n is taken from characters 4n-3 to 4n; for example, field "00FF" gives
            ' Val("&H00FF") = 255, stored unscaled in column 0.
            sLabel = Mid$(sValue, 1, 4)
            .Item(0, 0).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 5, 4)
            .Item(0, 1).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 9, 4)
            .Item(0, 2).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 13, 4)
            .Item(0, 3).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 17, 4)
            .Item(0, 4).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 21, 4)
            .Item(0, 5).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 25, 4)
            .Item(0, 6).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 29, 4)
            .Item(0, 7).Value = Val("&H" & sLabel)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "Grid2"
        If _useTcp = True Then
            ' Registers 96 to 103 go unscaled into column 2, in the same row order as block 0.
            sValue = Modbus03H_TCP(g_iStation, 96, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 96, 8, False)
        End If
        If sValue = "" Then Exit Sub
        With GridAI1
            sLabel = Mid$(sValue, 1, 4)
            .Item(2, 0).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 5, 4)
            .Item(2, 1).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 9, 4)
            .Item(2, 2).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 13, 4)
            .Item(2, 3).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 17, 4)
            .Item(2, 4).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 21, 4)
            .Item(2, 5).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 25, 4)
            .Item(2, 6).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 29, 4)
            .Item(2, 7).Value = Val("&H" & sLabel)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            ' Registers 112 to 119 go unscaled into column 4.
            sValue = Modbus03H_TCP(g_iStation, 112, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 112, 8, False)
        End If
        If sValue = "" Then Exit Sub
        With GridAI1
            sLabel = Mid$(sValue, 1, 4)
            .Item(4, 0).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 5, 4)
            .Item(4, 1).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 9, 4)
            .Item(4, 2).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 13, 4)
            .Item(4, 3).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 17, 4)
            .Item(4, 4).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 21, 4)
            .Item(4, 5).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 25, 4)
            .Item(4, 6).Value = Val("&H" & sLabel)

            sLabel = Mid$(sValue, 29, 4)
            .Item(4, 7).Value = Val("&H" & sLabel)
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            ' Registers 128 to 135 go into column 6 as text with one decimal place.
            sValue = Modbus03H_TCP(g_iStation, 128, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 128, 8, False)
        End If
        If sValue = "" Then Exit Sub
        With GridAI1
            sLabel = Mid$(sValue, 1, 4)
            ' The raw value is divided by 10 and turned into a string: "00FB" gives 251 / 10 =
            ' 25.1.
            sLabel = Val("&H" & sLabel) / 10
            ' A whole result such as "00FA" (250 / 10 = 25) has no separator, so
            ' g_sDecimalSeparator and "0" are appended to make "25" display as 25 and 0 tenths,
            ' matching the other cells.
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 0).Value = sLabel

            sLabel = Mid$(sValue, 5, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 1).Value = sLabel

            sLabel = Mid$(sValue, 9, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 2).Value = sLabel

            sLabel = Mid$(sValue, 13, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 3).Value = sLabel

            sLabel = Mid$(sValue, 17, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 4).Value = sLabel

            sLabel = Mid$(sValue, 21, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 5).Value = sLabel

            sLabel = Mid$(sValue, 25, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 6).Value = sLabel

            sLabel = Mid$(sValue, 29, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(6, 7).Value = sLabel
        End With
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            ' Registers 144 to 151 go into column 8 with the same divide-by-10 text formatting as
            ' column 6.
            sValue = Modbus03H_TCP(g_iStation, 144, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 144, 8, False)
        End If
        If sValue = "" Then Exit Sub
        With GridAI1
            sLabel = Mid$(sValue, 1, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 0).Value = sLabel

            sLabel = Mid$(sValue, 5, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 1).Value = sLabel

            sLabel = Mid$(sValue, 9, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 2).Value = sLabel

            sLabel = Mid$(sValue, 13, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 3).Value = sLabel

            sLabel = Mid$(sValue, 17, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 4).Value = sLabel

            sLabel = Mid$(sValue, 21, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 5).Value = sLabel

            sLabel = Mid$(sValue, 25, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 6).Value = sLabel

            sLabel = Mid$(sValue, 29, 4)
            sLabel = Val("&H" & sLabel) / 10
            If InStr(sLabel, g_sDecimalSeparator) = 0 Then sLabel = sLabel & g_sDecimalSeparator & "0"
            .Item(8, 7).Value = sLabel
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            ' Registers 160 to 167 go into column 10 divided by 100.
            sValue = Modbus03H_TCP(g_iStation, 160, 8, False)
        Else
            sValue = Modbus03H_RTU(g_iStation, 160, 8, False)
        End If
        If sValue = "" Then Exit Sub
        With GridAI1
            sLabel = Mid$(sValue, 1, 4)
            ' Unlike columns 6 and 8, the quotient is stored as a number with no separator
            ' padding: "04D2" gives 1234 / 100 = 12.34, but "01F4" gives 500 / 100 = 5 with no
            ' decimals.
            .Item(10, 0).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 5, 4)
            .Item(10, 1).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 9, 4)
            .Item(10, 2).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 13, 4)
            .Item(10, 3).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 17, 4)
            .Item(10, 4).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 21, 4)
            .Item(10, 5).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 25, 4)
            .Item(10, 6).Value = Val("&H" & sLabel) / 100

            sLabel = Mid$(sValue, 29, 4)
            .Item(10, 7).Value = Val("&H" & sLabel) / 100
        End With
    End Sub
End Class
