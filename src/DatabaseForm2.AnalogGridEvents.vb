' Handles the analog I/O grid: double-clicking a channel cell opens the tag information dialog for
' that channel, and moving the mouse over cells shows the same channel address in the status bar.
' Both handlers share one column layout chosen by m_iAnalogOption, with tag root AI for option 1
' and AQ for option 2. Odd columns 1 to 7 map to channel offsets 0 to 3 of a row, and even columns
' 10 to 16 map to offsets 4 to 7, so each row covers eight channels. The address text is a base
' value from column 0 (column 9 for the right half under option 2), a dot, then a channel number.
Option Strict Off
Option Explicit On

Imports System.Management
Imports System.Threading.Thread

Partial Public Class DatabaseForm2
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Fills frmTagInformation's tag name and address box from the clicked cell, then shows it
    ''' modally; column 0, the header row, and any cell that is not a channel cell return before the
    ''' dialog opens.
    ''' </summary>
    Private Sub GridAnalogDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellDoubleClick
        Dim iCol As Integer
        Dim iRow As Integer
        Dim iAddress As Integer
        Dim sTagRoot As String

        If e.ColumnIndex = 0 OrElse e.RowIndex = -1 Then Exit Sub

        ' Under option 2, column 9 is read as the base value for the right half, so it is not
        ' treated as a channel cell.
        If m_iAnalogOption = 2 Then
            If e.ColumnIndex = 9 Then
                Exit Sub
            End If
        End If

        iCol = e.ColumnIndex
        iRow = e.RowIndex
        frmTagInformation.f_strNum = m_sSNum

        If m_iAnalogOption = 1 Then
            sTagRoot = "AI"
            If iCol < 8 Then
                If (iCol - 1) Mod 2 = 0 Then
                    ' When the display combo shows the tag view, the cell itself holds the tag
                    ' name; otherwise a name is built from the root and the channel's absolute
                    ' address.
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = CStr(sender.Item(iCol, iRow).Value)
                    Else
                        ' Eight channels per row: row 2, column 5 gives 2*8 + 3 - 1 = 18, so AI18.
                        ' iCol is odd here, so (iCol + 1) / 2 is whole and the Integer conversion
                        ' needs no rounding.
                        iAddress = iRow * 8 + (iCol + 1) / 2 - 1
                        frmTagInformation.f_strTag = sTagRoot & CStr(iAddress)
                    End If
                    ' The & operator binds after the arithmetic, so the suffix is computed first:
                    ' column 5 gives the column 0 value followed by ".2".
                    frmTagInformation.txtAddress.Text = sender.Item(0, iRow).Value & "." & (iCol + 1) / 2 - 1
                Else
                    Exit Sub
                End If
            Else
                ' Column 8 and odd columns above it are not channels. Column 10 maps to offset 4
                ' and column 16 to offset 7, and under option 1 the suffix keeps these 4 to 7
                ' values after the column 0 base.
                If iCol > 8 And iCol Mod 2 = 0 Then
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = CStr(sender.Item(iCol, iRow).Value)
                    Else
                        iAddress = iRow * 8 + iCol / 2 - 1
                        frmTagInformation.f_strTag = sTagRoot & CStr(iAddress)
                    End If
                    frmTagInformation.txtAddress.Text = sender.Item(0, iRow).Value & "." & iCol / 2 - 1
                Else
                    Exit Sub
                End If
            End If
        ElseIf m_iAnalogOption = 2 Then
            sTagRoot = "AQ"
            Select Case iCol
                Case 1, 3, 5, 7
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = CStr(sender.Item(iCol, iRow).Value)
                    Else
                        iAddress = iRow * 8 + (iCol + 1) / 2 - 1
                        frmTagInformation.f_strTag = sTagRoot & CStr(iAddress)
                    End If
                    ' Left-half suffixes run 0 to 3 from column 0's base, for example column 7
                    ' gives base.3.
                    frmTagInformation.txtAddress.Text = sender.Item(0, iRow).Value & "." & (iCol - 1) / 2
                Case 10, 12, 14, 16
                    If cboDisplayAIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = CStr(sender.Item(iCol, iRow).Value)
                    Else
                        ' Row 1, column 12 gives 8 + 6 - 1 = 13, so AQ13, while the address text
                        ' restarts at 0 from column 9's base, giving base.1.
                        iAddress = iRow * 8 + iCol / 2 - 1
                        frmTagInformation.f_strTag = sTagRoot & CStr(iAddress)
                    End If
                    frmTagInformation.txtAddress.Text = sender.Item(9, iRow).Value & "." & (iCol - 10) / 2
                Case Else
                    Exit Sub
            End Select
        End If

        frmTagInformation.ShowDialog()
        ' The refresh flag is raised only when f_flgIOUpdate is True after the modal dialog
        ' closes; this handler never clears it.
        If f_flgIOUpdate = True Then
            f_flgAnalogRefresh = True
        End If

    End Sub

    ''' <summary>
    ''' Clears both status labels only when the mouse leaves a cell in row 7 under option 1 or row 3
    ''' under option 2; leaving any other cell keeps the text for CellMouseMove to overwrite.
    ''' </summary>
    Private Sub GridAnalogDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogDisplay.CellMouseLeave
        If m_iAnalogOption = 1 Then
            If e.RowIndex = 7 Then
                StatusMessage.Text = ""
                Status2.Text = ""
            End If
        ElseIf m_iAnalogOption = 2 Then
            If e.RowIndex = 3 Then
                StatusMessage.Text = ""
                Status2.Text = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the same address text that the double-click handler puts in txtAddress, prefixed by
    ''' language string 0232, with string 0233 in the second label; cells that are not channels
    ''' clear both labels.
    ''' </summary>
    Private Sub GridAnalogDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridAnalogDisplay.CellMouseMove
        Dim iCol As Integer
        Dim iRow As Integer

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        If iRow = -1 Then
            StatusMessage.Text = ""
            Status2.Text = ""
            Exit Sub
        End If

        If m_iAnalogOption = 1 Then
            If iCol < 8 Then
                ' Column 0 also clears, because VB's Mod keeps the sign of the dividend: (0 - 1)
                ' Mod 2 is -1, not 0.
                If (iCol - 1) Mod 2 = 0 Then
                    StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & (iCol + 1) / 2 - 1
                    Status2.Text = LoadLangString("0233")
                Else
                    StatusMessage.Text = ""
                    Status2.Text = ""
                End If
            Else
                If iCol > 8 And iCol Mod 2 = 0 Then
                    StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & iCol / 2 - 1
                    Status2.Text = LoadLangString("0233")
                Else
                    StatusMessage.Text = ""
                    Status2.Text = ""

                End If
            End If
        ElseIf m_iAnalogOption = 2 Then
            ' Rows 0 to 3 all use the same column rules; rows above 3 match no case, so the labels
            ' keep their previous text.
            Select Case iRow
                Case 0
                    Select Case iCol
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & (iCol - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iRow).Value & "." & (iCol - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 1
                    Select Case iCol
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & (iCol - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iRow).Value & "." & (iCol - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 2
                    Select Case iCol
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & (iCol - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iRow).Value & "." & (iCol - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
                Case 3
                    Select Case iCol
                        Case 1, 3, 5, 7
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & (iCol - 1) / 2
                            Status2.Text = LoadLangString("0233")
                        Case 10, 12, 14, 16
                            StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(9, iRow).Value & "." & (iCol - 10) / 2
                            Status2.Text = LoadLangString("0233")
                        Case Else
                            StatusMessage.Text = ""
                            Status2.Text = ""
                    End Select
            End Select
        End If

    End Sub
End Class
