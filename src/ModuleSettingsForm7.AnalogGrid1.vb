' Polls a Modbus device for six blocks of eight holding registers and shows them in GridAI1, one
' block per even-numbered column and one register per row. ReadGridAI1 picks the transport for
' each request from _useTcp and g_sProtocol. It then splits each hex reply into four-character
' register fields. Columns 0, 2 and 4 show raw integers, columns 6 and 8 show tenths with at least
' one decimal digit, and column 10 shows hundredths. The read relies on shared state set
' elsewhere: g_iStation, g_sProtocol, g_sDecimalSeparator, g_strErrMessage and TimerSearch, and a
' disabled timer stops the sequence between blocks.
Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

#Region "SUB/FUNCTION"
    ''' <summary>
    ''' Fills GridAI1 from the device or clears it, depending on two global strings checked in
    ''' order; it does both of these or neither within one call.
    ''' </summary>
    Private Sub ReadGridAI1()
        ' The key is compared with a literal, and on a match the method returns without reading,
        ' clearing or logging anything.
        If g_sGartatiaKey = "GartatiaKey" Then
            '-- Do Nothing --
        ElseIf g_strErrMessage <> "OK" Then
            ' When the last exchange did not report "OK", every even-indexed column of every row
            ' is blanked. These are the same columns the read path fills (0, 2, 4, 6, 8 and 10),
            ' and odd columns keep their contents.
            With Me.GridAI1
                For iR As Integer = 0 To .RowCount - 1
                    For iC As Integer = 0 To .ColumnCount - 1
                        If iC Mod 2 = 0 Then
                            .Rows(iR).Cells(iC).Value = ""
                        End If
                    Next
                Next
            End With
        Else
            Dim sTemp As String
            Dim sReceiveMessage As String = ""
            ' The timer is checked before each of the six requests, so a stopped poll ends between
            ' blocks. Columns written earlier in this call keep their new values, and the later
            ' ones keep the old ones.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            ' g_sLog is a shared global rewritten before every request with four characters of the
            ' group box caption, starting at the second, plus a block tag from Grid1 to Grid6. It
            ' therefore names the request in progress.
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid1"
            ' TCP takes precedence over g_sProtocol. This request asks station g_iStation for 8
            ' registers starting at address 0.
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 0, 8, False)
            Else
                ' On serial, a protocol other than "RTU" or "ASCII" sends nothing, so for this
                ' first block sReceiveMessage stays empty and the check below ends the method.
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 0, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 0, 8, False)
                End If
            End If
            ' An empty reply ends the whole method rather than just this block, so later blocks
            ' are not requested and their columns keep their earlier values.
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                ' The reply is read as hex text with four characters per 16-bit register, so
                ' register n (0 to 7) starts at character 1 + 4n and goes to row n; eight
                ' registers take 32 characters. Example: a reply beginning "000A0014" gives row 0
                ' = 10 and row 1 = 20.
                sTemp = Mid(sReceiveMessage, 1, 4)
                .Rows(0).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 5, 4)
                .Rows(1).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 9, 4)
                .Rows(2).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 13, 4)
                .Rows(3).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 17, 4)
                .Rows(4).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 21, 4)
                .Rows(5).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 25, 4)
                .Rows(6).Cells(0).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 29, 4)
                .Rows(7).Cells(0).Value = Val("&H" & sTemp)
            End With
            ' The same request, check and parse steps repeat for start addresses 96, 112, 128, 144
            ' and 160, and each block writes its eight values to the next even column.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid2"
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 96, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 96, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 96, 8, False)
                End If
            End If
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                ' Same field layout as the first block: row n takes register n, stored as a plain
                ' number in column 2.
                sTemp = Mid(sReceiveMessage, 1, 4)
                .Rows(0).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 5, 4)
                .Rows(1).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 9, 4)
                .Rows(2).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 13, 4)
                .Rows(3).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 17, 4)
                .Rows(4).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 21, 4)
                .Rows(5).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 25, 4)
                .Rows(6).Cells(2).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 29, 4)
                .Rows(7).Cells(2).Value = Val("&H" & sTemp)
            End With
            ' The block at address 112 goes to column 4, again as raw integers.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid3"
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 112, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 112, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 112, 8, False)
                End If
            End If
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                sTemp = Mid(sReceiveMessage, 1, 4)
                .Rows(0).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 5, 4)
                .Rows(1).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 9, 4)
                .Rows(2).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 13, 4)
                .Rows(3).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 17, 4)
                .Rows(4).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 21, 4)
                .Rows(5).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 25, 4)
                .Rows(6).Cells(4).Value = Val("&H" & sTemp)
                sTemp = Mid(sReceiveMessage, 29, 4)
                .Rows(7).Cells(4).Value = Val("&H" & sTemp)
            End With
            ' The block at address 128 goes to column 6 as tenths and is stored as text rather
            ' than as a number.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid4"
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 128, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 128, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 128, 8, False)
                End If
            End If
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                sTemp = Mid(sReceiveMessage, 1, 4)
                ' Val gives the register value, and the division by 10 yields a Double that is put
                ' into the String sTemp by implicit conversion. Example: "00FB" gives 251, then
                ' 25.1, then the text "25.1" when the separator is ".".
                sTemp = Val("&H" & sTemp) / 10
                ' A whole quotient converts without a separator, so one is appended to keep one
                ' decimal place: "00FA" gives 250, then "25", then "25.0" with a "." separator.
                ' The test relies on the conversion writing the same separator as
                ' g_sDecimalSeparator.
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                ' Column 6 receives the padded text, unlike columns 0, 2 and 4, which receive
                ' numbers.
                .Rows(0).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 5, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(1).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 9, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(2).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 13, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(3).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 17, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(4).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 21, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(5).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 25, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(6).Cells(6).Value = sTemp
                sTemp = Mid(sReceiveMessage, 29, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(7).Cells(6).Value = sTemp
            End With
            ' The block at address 144 goes to column 8 with the same tenths padding as column 6.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid5"
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 144, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 144, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 144, 8, False)
                End If
            End If
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                sTemp = Mid(sReceiveMessage, 1, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(0).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 5, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(1).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 9, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(2).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 13, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(3).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 17, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(4).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 21, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(5).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 25, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(6).Cells(8).Value = sTemp
                sTemp = Mid(sReceiveMessage, 29, 4)
                sTemp = Val("&H" & sTemp) / 10
                If InStr(sTemp, g_sDecimalSeparator) = 0 Then
                    sTemp = sTemp & g_sDecimalSeparator & "0"
                End If
                .Rows(7).Cells(8).Value = sTemp
            End With
            ' The block at address 160 is the last one and fills column 10.
            If Me.TimerSearch.Enabled = False Then Exit Sub
            g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid6"
            If _useTcp Then
                sReceiveMessage = Modbus03H_TCP(g_iStation, 160, 8, False)
            Else
                If g_sProtocol = "RTU" Then
                    sReceiveMessage = Modbus03H_RTU(g_iStation, 160, 8, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceiveMessage = Modbus03H_ASCII(g_iStation, 160, 8, False)
                End If
            End If
            If sReceiveMessage = "" Then
                Exit Sub
            End If
            With Me.GridAI1
                sTemp = Mid(sReceiveMessage, 1, 4)
                ' Hundredths are stored as a Double with no padding. So 0x04D2 = 1234 becomes
                ' 12.34, but 0x04B0 = 1200 becomes the number 12, unlike the padded text in
                ' columns 6 and 8.
                .Rows(0).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 5, 4)
                .Rows(1).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 9, 4)
                .Rows(2).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 13, 4)
                .Rows(3).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 17, 4)
                .Rows(4).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 21, 4)
                .Rows(5).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 25, 4)
                .Rows(6).Cells(10).Value = Val("&H" & sTemp) / 100
                sTemp = Mid(sReceiveMessage, 29, 4)
                ' After row 7 of column 10 the method ends with no further request; the next call
                ' starts again from the block at address 0.
                .Rows(7).Cells(10).Value = Val("&H" & sTemp) / 100
            End With
        End If
    End Sub
#End Region
End Class
