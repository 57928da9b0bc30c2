' Handles mouse events on the analog grid, whose layout depends on m_iAnalogOption. Mode 1 (prefix
' AI) uses odd columns 1 to 7 and even columns from 10, with the row address in column 0. Mode 2
' (prefix AQ) uses columns 1, 3, 5, 7 and 10, 12, 14, 16, with the right block's address in column
' 9. Double-clicking a channel cell fills frmTagInformation with a number, a tag and a row.index
' address, then shows it modally. Hovering shows the same address in the status bar, and leaving
' certain rows clears it.
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Private Sub GridAnalogDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellDoubleClick

        Dim iX As Integer
        Dim iY As Integer
        Dim iChannel As Integer
        Dim sPrefix As String

        ' Column 0 holds the row's address value, not a channel.
        If e.ColumnIndex = 0 Then Exit Sub
        ' Header cells report -1 as their row or column index.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' In mode 2, column 9 holds the right block's address rather than a channel.
        If m_iAnalogOption = 2 And e.ColumnIndex = 9 Then Exit Sub

        iX = e.ColumnIndex
        iY = e.RowIndex

        ' All dialog fields are set before ShowDialog below. If m_iAnalogOption is neither 1 nor
        ' 2, only this number is set before the dialog opens.
        frmTagInformation.f_strNum = m_sSNum

        If m_iAnalogOption = 1 Then
            sPrefix = "AI"
            If iX < 8 Then
                If (iX - 1) Mod 2 = 0 Then
                    ' When the combo shows m_sTag, the cell's own text is used as the tag.
                    ' Otherwise a name is built from the prefix and the channel index.
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = sender.Item(iX, iY).Value
                    Else
                        ' Each row holds eight channels. For example, iY=2 and iX=3 give 16+2-1 =
                        ' 17, so the tag is AI17. The / division is exact here because iX+1 is
                        ' even.
                        iChannel = iY * 8 + (iX + 1) / 2 - 1
                        frmTagInformation.f_strTag = sPrefix & iChannel
                    End If
                    ' & binds looser than arithmetic, so the suffix is (iX+1)/2-1, giving 0 to 3
                    ' for columns 1 to 7. Column 3 yields "<column 0 value>.1".
                    frmTagInformation.txtAddress.Text = sender.Item(0, iY).Value & "." & (iX + 1) / 2 - 1
                Else
                    Exit Sub
                End If
            Else
                ' Column 8 and odd columns here exit without opening the dialog. For example,
                ' iX=10 and iY=0 give channel 4 and address "<column 0 value>.4", so the right
                ' block continues the same row address at indexes 4 to 7.
                If iX > 8 And iX Mod 2 = 0 Then
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = sender.Item(iX, iY).Value
                    Else
                        iChannel = iY * 8 + iX / 2 - 1
                        frmTagInformation.f_strTag = sPrefix & iChannel
                    End If
                    frmTagInformation.txtAddress.Text = sender.Item(0, iY).Value & "." & iX / 2 - 1
                Else
                    Exit Sub
                End If
            End If
        ElseIf m_iAnalogOption = 2 Then
            sPrefix = "AQ"
            Select Case iX
                Case 1, 3, 5, 7
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = sender.Item(iX, iY).Value
                    Else
                        ' (iX-1)/2 in the address below equals (iX+1)/2-1 used for the channel, so
                        ' column 5 gives channel index 2 within the row and address suffix 2.
                        iChannel = iY * 8 + (iX + 1) / 2 - 1
                        frmTagInformation.f_strTag = sPrefix & iChannel
                    End If
                    frmTagInformation.txtAddress.Text = sender.Item(0, iY).Value & "." & (iX - 1) / 2
                Case 10, 12, 14, 16
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = sender.Item(iX, iY).Value
                    Else
                        ' For iX=12 and iY=1: 8+6-1 = 13, so the tag is AQ13. The address,
                        ' however, takes column 9's value with suffix (12-10)/2 = 1. The suffix
                        ' restarts at 0 in the right block while the channel number continues at 4
                        ' to 7.
                        iChannel = iY * 8 + iX / 2 - 1
                        frmTagInformation.f_strTag = sPrefix & iChannel
                    End If
                    frmTagInformation.txtAddress.Text = sender.Item(9, iY).Value & "." & (iX - 10) / 2
                Case Else
                    Exit Sub
            End Select
        End If
        frmTagInformation.ShowDialog()

        ' ShowDialog is modal, so this flag is read only after the dialog has closed.
        If f_flgIOUpdate = True Then f_flgAnalogRefresh = True

    End Sub

    ''' <summary>
    ''' Text is cleared only when leaving row 7 in mode 1 or row 3 in mode 2. Leaving any other row
    ''' lets the next CellMouseMove overwrite the text instead.
    ''' </summary>
    Private Sub GridAnalogDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellMouseLeave

        If m_iAnalogOption = 1 And e.RowIndex = 7 Then
            StatusMessage.Text = ""
            Status2.Text = ""

        ElseIf m_iAnalogOption = 2 And e.RowIndex = 3 Then
            StatusMessage.Text = ""
            Status2.Text = ""
        End If

    End Sub

    Private Sub GridAnalogDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridAnalogDisplay.CellMouseMove

        Dim iY As Integer
        Dim iX As Integer

        iX = e.ColumnIndex
        iY = e.RowIndex

        ' Row -1 is the column header, which has no address to show.
        If iY = -1 Then
            StatusMessage.Text = ""
            Status2.Text = ""
            Exit Sub
        End If

        If m_iAnalogOption = 1 Then
            If iX < 8 Then
                ' The iX > 0 guard keeps out the row-header column: for iX = -1, (-2) Mod 2 = 0,
                ' which would otherwise pass the parity test.
                If iX > 0 And (iX - 1) Mod 2 = 0 Then
                    StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & (iX + 1) / 2 - 1
                    Status2.Text = LoadLangString("0233")
                Else
                    StatusMessage.Text = ""
                    Status2.Text = ""
                End If
            Else
                If iX > 8 And iX Mod 2 = 0 Then
                    ' Matches the double-click address for the right block. For example, column 14
                    ' shows suffix 6.
                    StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & iX / 2 - 1
                    Status2.Text = LoadLangString("0233")
                Else
                    StatusMessage.Text = ""
                    Status2.Text = ""
                End If
            End If
        ElseIf m_iAnalogOption = 2 Then
            ' Only rows 0 to 3 are handled, each the same way. Hovering a higher row leaves the
            ' previous text in place.
            Select Case iY
                Case 0
                    Select Case iX
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & (iX - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            ' The right block reads its address from column 9, with suffix 0 to 3
                            ' for columns 10 to 16, matching the double-click handler.
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iY).Value & "." & (iX - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 1
                    Select Case iX
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & (iX - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iY).Value & "." & (iX - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 2
                    Select Case iX
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & (iX - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iY).Value & "." & (iX - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 3
                    Select Case iX
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iY).Value & "." & (iX - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iY).Value & "." & (iX - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
            End Select

        End If

    End Sub
End Class
