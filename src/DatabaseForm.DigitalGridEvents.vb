' Handles mouse events on two DataGridView controls that show digital I/O points and flag (M)
' points at eight points per row, with a row-label column and alternating tag and value columns.
' Double-clicking a tag cell works out the point's tag and bit address from its row and column,
' fills fields on a shared dialog form and shows it modally. After the dialog returns, the public
' f_flgIOUpdate field decides whether refresh flags are raised and, for the I/O grid, whether the
' query and commit handlers run again. Moving the mouse over tag cells puts the computed address
' and a hint in the two status labels, and leaving the cells or the grid clears them.
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read after the tag dialog closes; when True the double-click handlers raise their grid
    ''' refresh flags.
    ''' </summary>
    Public f_flgIOUpdate As Boolean
    ''' <summary>
    ''' These two are compared with the primary and secondary category combo texts to decide whether
    ''' the I/O grid is queried and committed again after an update.
    ''' </summary>
    Public f_sPrimaryCategory As String
    Public f_sSecondaryCategory As String

    ''' <summary>
    ''' Only data cells react, because column 0 holds the row label used as the address prefix.
    ''' Options up to 2 open the tag information dialog, and higher options open the force dialog
    ''' for the chosen force mode.
    ''' </summary>
    Private Sub GridDigitalDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellDoubleClick
        Dim i As Integer
        Dim j As Integer
        Dim strCategory As String

        If e.ColumnIndex <= 0 OrElse e.RowIndex < 0 Then

        Else
            j = e.ColumnIndex
            i = e.RowIndex

            If m_iDigitalOption <= 2 Then
                ' Odd columns hold tags, so (j+1)/2-1 is the bit 0–7 within the row; a
                ' double-click on an even value column leaves without opening anything.
                If (j - 1) Mod 2 = 0 Then
                    If cboDisplayDIO.Text = m_sTag Then
                        frmTagInformation.f_strTag = sender.Item(j, i).Value
                    Else
                        If m_iDigitalOption = eDigitalOption.DigitalInput Then
                            strCategory = "I"
                        Else
                            strCategory = "Q"
                        End If
                        ' Without a tag display, the name is built from the point number i*8+bit.
                        ' For example, row 2, column 5 gives bit 2 and so I18 or Q18.
                        frmTagInformation.f_strTag = strCategory & CStr(i * 8 + (j + 1) / 2 - 1)
                    End If
                Else
                    Exit Sub
                End If
                ' Inputs put four rows under one row label (bit offset 0–31) and outputs put two
                ' (offset 0–15). So row 6, column 3 yields label.17 for inputs and label.1 for
                ' outputs.
                If m_iDigitalOption = eDigitalOption.DigitalInput Then
                    frmTagInformation.txtAddress.Text = sender.Item(0, i).Value & "." & ((i Mod 4) * 8 + (j + 1) / 2 - 1)
                Else
                    frmTagInformation.txtAddress.Text = sender.Item(0, i).Value & "." & ((i Mod 2) * 8 + (j + 1) / 2 - 1)
                End If

                frmTagInformation.f_sFormName = Me.Name
                frmTagInformation.f_strNum = m_sSNum
                frmTagInformation.ShowDialog()

                ' Query runs first and commit second, and only when the stored categories match
                ' the current combo selections.
                If f_flgIOUpdate Then
                    f_flgDigitalRefresh = True

                    If (f_sPrimaryCategory = cboMCateTag.Text) AndAlso (f_sSecondaryCategory = cboSCateTag.Text) Then
                        btnQuery_Click(sender, New System.EventArgs)
                        btnCommit_Click(sender, New System.EventArgs)
                    End If
                End If
            Else
                ' The title follows whichever force option button is checked; if none is checked,
                ' the previous title stays.
                If optInputForceOn.Checked Then
                    frmForceIO.f_strTitle = "Input Force On"
                ElseIf optInputForceOff.Checked Then
                    frmForceIO.f_strTitle = "Input Force Off"
                ElseIf optOutputForceOn.Checked Then
                    frmForceIO.f_strTitle = "Output Force On"
                ElseIf optOutputForceOff.Checked Then
                    frmForceIO.f_strTitle = "Output Force Off"
                End If

                If (j - 1) Mod 2 = 0 Then
                    If cboDisplayDIO.Text = m_sTag Then
                        frmForceIO.f_strTag = sender.Item(j, i).Value
                    Else
                        If m_iDigitalOption = eDigitalOption.InputForceOn OrElse m_iDigitalOption = eDigitalOption.InputForceOff Then
                            strCategory = "I"
                        Else
                            strCategory = "Q"
                        End If
                        frmForceIO.f_strTag = strCategory & CStr(i * 8 + (j + 1) / 2 - 1)
                    End If
                    ' The value cell sits right of the tag cell. For odd j, j\2 equals the bit
                    ' index, so f_iPos is the point's offset from m_iDigitalAddr; for example,
                    ' column 3, row 1 gives m_iDigitalAddr+9.
                    frmForceIO.f_bolValue = sender.Item(j + 1, i).Value
                    frmForceIO.f_iPos = m_iDigitalAddr + j \ 2 + i * 8
                Else
                    Exit Sub
                End If

                If m_iDigitalOption = eDigitalOption.InputForceOn OrElse m_iDigitalOption = eDigitalOption.InputForceOff Then
                    frmForceIO.txtAddress.Text = sender.Item(0, i).Value & "." & ((i Mod 4) * 8 + (j + 1) / 2 - 1)
                Else
                    frmForceIO.txtAddress.Text = sender.Item(0, i).Value & "." & ((i Mod 2) * 8 + (j + 1) / 2 - 1)
                End If

                frmForceIO.f_strNum = m_sSNum
                frmForceIO.ShowDialog()
            End If
        End If

    End Sub

    Private Sub GridDigitalDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellMouseLeave
        ' The status labels are cleared only in the output view when leaving row 15; other rows
        ' keep their text until the next move or until the mouse leaves the grid.
        If m_iDigitalOption = eDigitalOption.DigitalOutput AndAlso e.RowIndex = 15 Then
            StatusMessage.Text = ""
            Status2.Text = ""
        End If
    End Sub

    Private Sub GridDigitalDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalDisplay.CellMouseMove
        Dim iCol As Integer
        Dim iRow As Integer

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        ' Row -1 is the column header, which has no label cell to read.
        If iRow = -1 Then
            StatusMessage.Text = ""
            Status2.Text = ""
            Exit Sub
        End If


        ' Uses the same column rule and address formulas as the double-click handler, so the
        ' status shows the address that a double-click would put in the dialog.
        If iCol > 0 AndAlso (iCol - 1) Mod 2 = 0 Then
            If m_iDigitalOption = eDigitalOption.DigitalInput Then
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & ((iRow Mod 4) * 8 + (iCol + 1) / 2 - 1)
                If cboDisplayDIO.Text = m_sAlias Then
                    Status2.Text = LoadLangString("0233")
                Else
                    Status2.Text = LoadLangString("0233")
                End If
            Else
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & ((iRow Mod 2) * 8 + (iCol + 1) / 2 - 1)
                If cboDisplayDIO.Text = m_sAlias Then
                    Status2.Text = LoadLangString("0233")
                Else
                    Status2.Text = LoadLangString("0233")
                End If
            End If
        Else
            StatusMessage.Text = ""
            Status2.Text = ""
        End If
    End Sub

    Private Sub GridDigitalDisplay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDigitalDisplay.MouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridDigitalFlagDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellDoubleClick
        Dim i As Integer
        Dim j As Integer
        Dim iNum As Integer

        i = e.ColumnIndex
        j = e.RowIndex

        ' Here tag cells are the even columns, column 0 included, and a header row (-1) is
        ' ignored.
        If i Mod 2 = 0 AndAlso j >= 0 Then
            If cboDisplayDFlag.Text = m_sTag Then
                frmTagInformation.f_strTag = sender.Item(i, j).Value
                ' The address is the tag text without its first character.
                frmTagInformation.txtAddress.Text = Mid(sender.item(i, j).value, 2)
            Else
                ' Eight flags per row: row 3, column 4 gives 26, or 282 when the bottom-range
                ' option is checked.
                iNum = j * 8 + i / 2
                If optFlagBottom.Checked Then
                    iNum = iNum + 256
                End If
                frmTagInformation.f_strTag = "M" & CStr(iNum)
                frmTagInformation.txtAddress.Text = CStr(iNum)

            End If
        Else
            Exit Sub
        End If

        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.ShowDialog()
        ' Only the refresh flag is raised here; unlike the I/O grid, no query or commit is run.
        If f_flgIOUpdate Then
            m_flgDFlagRefresh = True
        End If
    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellMouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalFlagDisplay.CellMouseMove

        Dim i As Integer
        Dim j As Integer

        i = e.ColumnIndex
        j = e.RowIndex


        ' Only the row-independent column test is made, so even header cells show the hint as
        ' well.
        If i Mod 2 = 0 Then
            Status2.Text = LoadLangString("0233")
        Else
            Status2.Text = ""
        End If
    End Sub

End Class
