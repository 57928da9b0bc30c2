' Fills a four-row grid of analog values from a device using Modbus function 03H, choosing TCP,
' RTU or ASCII transport from shared form and global settings. ReadGridAI1 issues six reads of
' four consecutive registers each. Every reply is a hex string that is cut into four-character
' words, one per row, so each read fills one even-numbered column. Before every read it checks
' that TimerSearch is still enabled, so stopping that timer halts the sequence between reads, and
' an empty reply ends the routine with later columns keeping their old contents. When
' g_strErrMessage is not "OK", it blanks the even columns instead of reading.
Partial Public Class WiFiSettingsForm

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "



#End Region

#Region "Lecture des informations des modules           ------------------------------------------------------"
    ''' <summary>
    ''' Does nothing at all while g_sJasonKey holds the literal "JasonKey". Otherwise, what it does
    ''' depends on g_strErrMessage, which is set before the call.
    ''' </summary>
    Private Sub ReadGridAI1()


        If g_sJasonKey = "JasonKey" Then

        Else
            ' The comparison groups as (g_strErrMessage = "OK") = False, so this branch runs on
            ' any message other than "OK". It clears columns 0, 2, 4 and so on in every row, which
            ' are the columns the reads below write, and leaves odd columns untouched.
            If g_strErrMessage = "OK" = False Then
                With GridAI1
                    Dim iRow As Integer
                    Dim iCol As Integer
                    For iRow = 0 To .RowCount - 1
                        For iCol = 0 To .ColumnCount - 1
                            If iCol Mod 2 = 0 Then
                                .Rows(iRow).Cells(iCol).Value = ""

                            End If
                        Next
                    Next

                End With


            Else

                ' Starting sData empty matters. If _useTcp is False and g_sProtocol is neither
                ' "RTU" nor "ASCII", no read assigns it, and the check after the first read exits.
                Dim sData As String = ""
                Dim sVal As String

                ' This check comes before each of the six reads, so disabling TimerSearch stops
                ' the routine at the next read. Columns already written in this call keep their
                ' new values.
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If
                ''************** Read 0.05 à 0.10 (40005 à 40011)
                g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid1"
                ' _useTcp takes priority over g_sProtocol, and the same transport choice repeats
                ' for every block below. The arguments are station, starting register offset,
                ' register count 4 and False.
                If _useTcp Then
                    sData = Modbus03H_TCP(g_iStation, 0, 4, False)

                Else

                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 0, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 0, 4, False)

                    End If
                End If
                If sData = "" Then Exit Sub

                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    ' Val of "&H" plus the word turns the hex into a number, e.g. "00EB" gives
                    ' 235. Words from 8000 hex up come out negative, so "FFFF" gives -1.
                    .Rows(0).Cells(0).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 5, 4)
                    .Rows(1).Cells(0).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 9, 4)
                    .Rows(2).Cells(0).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 13, 4)
                    .Rows(3).Cells(0).Value = Val("&H" & sVal)

                End With
                ''************** Lecture 0.15 à 0.20 (40017 à 40023)
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If
                ' g_sLog is set to characters 2 to 5 of the group box caption plus a block tag.
                ' Only the first two reads set it, so the last four run with the "Grid2" tag still
                ' in place.
                g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Grid2"
                If _useTcp Then
                    sData = Modbus03H_TCP(g_iStation, 96, 4, False)

                Else
                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 96, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 96, 4, False)

                    End If
                End If
                If sData = "" Then Exit Sub

                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    .Rows(0).Cells(2).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 5, 4)
                    .Rows(1).Cells(2).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 9, 4)
                    .Rows(2).Cells(2).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 13, 4)
                    .Rows(3).Cells(2).Value = Val("&H" & sVal)

                End With

                ''************** Lecture 0.23 à 0.28 (40024 à 4003&)
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If

                If _useTcp Then
                    sData = Modbus03H_TCP(g_iStation, 112, 4, False)

                Else
                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 112, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 112, 4, False)

                    End If
                End If
                ' From this point on, an empty reply leaves columns 4 to 10 holding whatever they
                ' showed before the call, while columns 0 and 2 already hold fresh values.
                If sData = "" Then Exit Sub

                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    .Rows(0).Cells(4).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 5, 4)
                    .Rows(1).Cells(4).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 9, 4)
                    .Rows(2).Cells(4).Value = Val("&H" & sVal)

                    sVal = Mid(sData, 13, 4)
                    .Rows(3).Cells(4).Value = Val("&H" & sVal)

                End With

                ''************** Lecture 0.31 à 0.36 (40032 à 40 )
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If
                If _useTcp Then
                    sData = Modbus03H_TCP(g_iStation, 128, 4, False)

                Else

                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 128, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 128, 4, False)

                    End If
                End If
                If sData = "" Then Exit Sub
                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    ' sVal is a String, so the Double quotient is turned into text here. For
                    ' example, "00EB" gives 235 / 10 = 23.5, while "00F0" gives 24 with no
                    ' separator.
                    sVal = Val("&H" & sVal) / 10

                    ' Appends the separator and a zero to a result lacking g_sDecimalSeparator, so
                    ' whole results show one decimal place: 24 becomes 24, the separator, then 0.
                    ' A result already holding the separator is left as is.
                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"

                    .Rows(0).Cells(6).Value = sVal

                    sVal = Mid(sData, 5, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"
                    .Rows(1).Cells(6).Value = sVal

                    sVal = Mid(sData, 9, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"
                    .Rows(2).Cells(6).Value = sVal

                    sVal = Mid(sData, 13, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"
                    .Rows(3).Cells(6).Value = sVal

                End With
                ''************** Lecture 0.39 à 0.44 (40040 à 40045)
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If
                If _useTcp Then
                    ' Column 8 uses the same divide-by-10 and one-decimal padding as column 6.
                    sData = Modbus03H_TCP(g_iStation, 144, 4, False)

                Else
                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 144, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 144, 4, False)

                    End If
                End If
                If sData = "" Then Exit Sub
                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"

                    .Rows(0).Cells(8).Value = sVal

                    sVal = Mid(sData, 5, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"

                    .Rows(1).Cells(8).Value = sVal

                    sVal = Mid(sData, 9, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"

                    .Rows(2).Cells(8).Value = sVal

                    sVal = Mid(sData, 13, 4)
                    sVal = Val("&H" & sVal) / 10

                    If InStr(sVal, g_sDecimalSeparator) = 0 Then sVal = sVal & g_sDecimalSeparator & "0"

                    .Rows(3).Cells(8).Value = sVal

                End With
                ''************** Lecture 0.47 à 0.52 (40048 à 40053)
                If TimerSearch.Enabled = False Then
                    Exit Sub

                End If
                If _useTcp Then
                    sData = Modbus03H_TCP(g_iStation, 160, 4, False)

                Else
                    If g_sProtocol = "RTU" Then
                        sData = Modbus03H_RTU(g_iStation, 160, 4, False)

                    ElseIf g_sProtocol = "ASCII" Then
                        sData = Modbus03H_ASCII(g_iStation, 160, 4, False)

                    End If
                End If
                ' This is the last read; when it succeeds, all six even columns of all four rows
                ' have been refreshed in this one call.
                If sData = "" Then Exit Sub

                With Me.GridAI1
                    sVal = Mid(sData, 1, 4)
                    ' Column 10 is scaled by 100 and stored as a number rather than text, with no
                    ' padding. For example, "04D2" is 1234 and shows as 12.34.
                    .Rows(0).Cells(10).Value = Val("&H" & sVal) / 100

                    sVal = Mid(sData, 5, 4)
                    .Rows(1).Cells(10).Value = Val("&H" & sVal) / 100

                    sVal = Mid(sData, 9, 4)
                    .Rows(2).Cells(10).Value = Val("&H" & sVal) / 100

                    sVal = Mid(sData, 13, 4)
                    .Rows(3).Cells(10).Value = Val("&H" & sVal) / 100
                End With
            End If
        End If

    End Sub
#End Region

End Class
