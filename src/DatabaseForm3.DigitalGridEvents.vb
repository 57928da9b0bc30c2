' Handles mouse events on the two digital grids of DatabaseForm3: the I/O bit grid and the flag
' grid. Double-clicking a tag cell works out the tag name and bit address from the cell's row and
' column, or reads the tag from the cell when the display box shows m_sTag. It then opens either
' the tag-information dialog or the force dialog, depending on m_iDigitalOption. Hover events
' write the cell's address and a help string to the two status labels, and leave events clear
' them. After the tag dialog closes, f_flgIOUpdate decides whether refresh flags are set and, for
' the I/O grid, whether the query and commit handlers rerun.
Imports Microsoft.Office.Interop.OWC11
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    'Individual


    Private Sub GridDigitalDisplay_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellDoubleClick
        Dim iTmpX, iTmpY As Integer
        Dim sTmpTag As String

        ' Column 0 holds the row's address and header rows have a negative index, so neither opens
        ' a dialog.
        If e.ColumnIndex = 0 OrElse e.RowIndex < 0 Then
            Exit Sub
        End If
        iTmpX = e.ColumnIndex
        iTmpY = e.RowIndex
        ' Options 1 and 2 open the tag-information dialog, with 1 naming tags "I" and 2 naming
        ' them "Q"; any higher option opens the force dialog.
        If m_iDigitalOption <= 2 Then
            ' Tag cells sit in odd columns, each followed by its value column; even columns are
            ' ignored.
            If (iTmpX - 1) Mod 2 = 0 Then
                If cboDisplayDIO.Text = m_sTag Then
                    frmTagInformation.f_strTag = sender.Item(iTmpX, iTmpY).Value
                Else
                    If m_iDigitalOption = 1 Then
                        sTmpTag = "I"
                    Else
                        sTmpTag = "Q"
                    End If
                    ' The bit index counts eight per row: row 2, column 5 gives 2*8 + 3 - 1 = 18,
                    ' so "I18" under option 1.
                    frmTagInformation.f_strTag = sTmpTag & ((iTmpY * 8 + (iTmpX + 1) / 2) - 1)
                End If
            Else
                Exit Sub
            End If
            If m_iDigitalOption = 1 Then
                ' The address joins the column-0 value with a bit number built from the row and
                ' column; row 0, column 1 gives "<value>.0".
                frmTagInformation.txtAddress.Text = sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 4 * 8 + (iTmpX + 1) / 2) - 1
            Else
                frmTagInformation.txtAddress.Text = sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 2 * 8 + (iTmpX + 1) / 2) - 1
            End If
            frmTagInformation.f_sFormName = Me.Name
            frmTagInformation.f_strNum = m_sSNum
            frmTagInformation.ShowDialog()
            ' f_flgIOUpdate is read only after the modal dialog closes. When it is set, the grid
            ' is marked for refresh, and query and commit rerun only if the category fields match
            ' the current category boxes.
            If f_flgIOUpdate Then
                f_flgDigitalRefresh = True
                If f_sPrimaryCategory = cboMCateTag.Text AndAlso f_sSecondaryCategory = cboSCateTag.Text Then
                    btnQuery_Click(sender, New System.EventArgs)
                    btnCommit_Click(sender, New System.EventArgs)
                End If
            End If
        Else
            ' If no radio button is checked, f_strTitle keeps whatever value it already had.
            If optInputForceOn.Checked Then
                frmForceIO.f_strTitle = "Input Force On"
            ElseIf optInputForceOff.Checked Then
                frmForceIO.f_strTitle = "Input Force Off"
            ElseIf optOutputForceOn.Checked Then
                frmForceIO.f_strTitle = "Output Force On"
            ElseIf optOutputForceOff.Checked Then
                frmForceIO.f_strTitle = "Output Force Off"
            End If
            If (iTmpX - 1) Mod 2 = 0 Then
                If cboDisplayDIO.Text = m_sTag Then
                    frmForceIO.f_strTag = sender.Item(iTmpX, iTmpY).Value
                Else
                    If m_iDigitalOption = 3 OrElse m_iDigitalOption = 4 Then
                        sTmpTag = "I"
                    Else
                        sTmpTag = "Q"
                    End If
                    frmForceIO.f_strTag = sTmpTag & ((iTmpY * 8 + (iTmpX + 1) / 2) - 1)
                End If

                ' The force dialog gets the current value from the value column to the right of
                ' the tag cell.
                frmForceIO.f_bolValue = sender.Item(iTmpX + 1, iTmpY).Value
                ' Integer division makes x\2 the pair index, so row 2, column 5 gives
                ' m_iDigitalAddr + 2 + 16, the same offset 18 as the tag number.
                frmForceIO.f_iPos = m_iDigitalAddr + (iTmpX \ 2) + (iTmpY * 8)
            Else
                Exit Sub
            End If
            If m_iDigitalOption = 3 OrElse m_iDigitalOption = 4 Then
                frmForceIO.txtAddress.Text = sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 4 * 8 + (iTmpX + 1) / 2) - 1
            Else
                frmForceIO.txtAddress.Text = sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 2 * 8 + (iTmpX + 1) / 2) - 1
            End If
            frmForceIO.f_strNum = m_sSNum
            frmForceIO.ShowDialog()
        End If

    End Sub


    Private Sub GridDigitalDisplay_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellMouseLeave
        ' This clears the labels only for option 2 on row 15; other cell exits leave the text
        ' until the next move or the grid-level MouseLeave.
        If m_iDigitalOption = 2 AndAlso e.RowIndex = 15 Then
            StatusMessage.Text = ""
            Status2.Text = ""
        End If

    End Sub

    Private Sub GridDigitalDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalDisplay.CellMouseMove
        Dim iTmpX, iTmpY As Integer
        iTmpX = e.ColumnIndex
        iTmpY = e.RowIndex


        ' Row -1 is the column header.
        If iTmpY = -1 Then
            StatusMessage.Text = ""
            Status2.Text = ""

            Exit Sub
        End If

        ' Only tag columns show an address. Value columns and column 0 clear both labels, since (0
        ' - 1) Mod 2 is -1.
        If (iTmpX - 1) Mod 2 = 0 Then
            If m_iDigitalOption = 1 Then
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 4 * 8 + (iTmpX + 1) / 2) - 1
                If cboDisplayDIO.Text = m_sAlias Then
                    Status2.Text = LoadLangString("0233")
                Else
                    Status2.Text = LoadLangString("0233")
                End If
            Else
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iTmpY).Value & "." & (iTmpY Mod 2 * 8 + (iTmpX + 1) / 2) - 1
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

    ''' <summary>
    ''' Clears the labels once the pointer leaves the whole grid, covering exits that the cell-level
    ''' handler skips.
    ''' </summary>
    Private Sub GridDigitalDisplay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDigitalDisplay.MouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""

    End Sub

    Private Sub GridDigitalFlagDisplay_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellDoubleClick
        Dim iTmpX, iTmpY As Integer
        Dim sTmpAddress As String

        iTmpX = e.ColumnIndex
        iTmpY = e.RowIndex
        ' In the flag grid, tag cells are the even columns starting at column 0, and header row -1
        ' is skipped.
        If iTmpX Mod 2 = 0 AndAlso iTmpY >= 0 Then
            If cboDisplayDFlag.Text = m_sTag Then
                frmTagInformation.f_strTag = sender.Item(iTmpX, iTmpY).Value
                sTmpAddress = sender.item(iTmpX, iTmpY).value
                ' Addresses come from the tag text: "RM12" becomes 7012, and any other tag drops
                ' its first character, so "M45" gives "45".
                If Mid(sTmpAddress, 1, 2) = "RM" Then
                    sTmpAddress = 7000 + Val(Mid(sTmpAddress, 3))
                Else
                    sTmpAddress = Mid(sTmpAddress, 2)
                End If
                frmTagInformation.txtAddress.Text = sTmpAddress
            Else
                Dim iFlagNumber As Integer
                ' Flag numbers run eight per row: row 3, column 4 gives 26, or 282 when
                ' optFlagBottom adds 256.
                iFlagNumber = CInt(iTmpY * 8 + (iTmpX / 2))
                If optFlagBottom.Checked Then
                    iFlagNumber += 256
                End If
                frmTagInformation.f_strTag = "M" & iFlagNumber
                frmTagInformation.txtAddress.Text = iFlagNumber
            End If
        Else
            Exit Sub
        End If
        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.ShowDialog()
        ' Unlike the I/O grid, only the refresh flag is set here and no query reruns.
        If f_flgIOUpdate Then
            m_flgDFlagRefresh = True
        End If
    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellMouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""

    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalFlagDisplay.CellMouseMove
        Dim iTmpX, iTmpY As Integer
        iTmpX = e.ColumnIndex
        iTmpY = e.RowIndex

        ' There is no row check here, so header cells in even columns also show the help text.
        If iTmpX Mod 2 = 0 Then
            Status2.Text = LoadLangString("0233")
        Else
            Status2.Text = ""
        End If

    End Sub
End Class
