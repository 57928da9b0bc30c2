' Drives the digital I/O grid, the digital flag grid and the blinking status-bar icon on this
' form. A timer toggles m_flgImage on each tick and chooses a polling or disconnected icon pair
' from Image16, based on g_strErrMessage and the disconnect counters. Double-clicking a tag cell
' fills frmTagInformation or frmForceIO with a tag name and a "word.bit" address, then shows that
' dialog modally. After it closes, f_flgIOUpdate decides whether the grid is marked for refresh.
' Mouse-move handlers show the hovered bit address in the status strip, and leave handlers clear
' it.
Imports Microsoft.Office.Interop
Imports System.IO.Ports

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    '============================================================
    '	Public Variable(s)...
    '============================================================

    Public f_flgIOUpdate As Boolean
    ''' <summary>
    ''' Checked against the current category combo boxes after the tag dialog closes, and only a
    ''' match in both re-runs the query and commit.
    ''' </summary>
    Public f_sPrimaryCategory As String
    Public f_sSecondaryCategory As String

    '============================================================
    '	Private Variable(s)...
    '============================================================



    '============================================================
    'Flasing Icon
    '============================================================

    Private Sub TimerDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDisplay.Tick
        ' Flipping the flag on each tick alternates between the two images of a pair, which makes
        ' the icon blink: images 0 and 1 mean polling, images 2 and 3 mean disconnected.
        m_flgImage = Not m_flgImage
        If (g_strErrMessage = "OK") Then
            If (m_flgImage) Then
                StatusPolling.Image = Image16.Images(0)
            Else
                StatusPolling.Image = Image16.Images(1)
            End If

            StatusPolling.Text = "Polling" & "     " & m_sStatsMsg
        Else
            ' On Ethernet, only the TCP_RTU and UDP_RTU client types can change the icon, and only
            ' once m_iDisconnectedCount reaches m_iDisconnectedLimit, so the previous status stays
            ' until then. Without Ethernet, the disconnected icon shows at once.
            If (g_isEthernetConnected) Then
                If (g_strClientType = "TCP_RTU") Then
                    If (m_iDisconnectedCount >= m_iDisconnectedLimit) Then
                        If (m_flgImage) Then
                            StatusPolling.Image = Image16.Images(2)
                        Else
                            StatusPolling.Image = Image16.Images(3)
                        End If
                        StatusPolling.Text = "Disconnected"
                    End If
                ElseIf g_strClientType = "UDP_RTU" Then
                    If (m_iDisconnectedCount >= m_iDisconnectedLimit) Then
                        If (m_flgImage) Then
                            StatusPolling.Image = Image16.Images(2)
                        Else
                            StatusPolling.Image = Image16.Images(3)
                        End If
                        StatusPolling.Text = "Disconnected"
                    End If
                End If

            Else
                If (m_flgImage) Then
                    StatusPolling.Image = Image16.Images(2)
                Else
                    StatusPolling.Image = Image16.Images(3)
                End If
                StatusPolling.Text = "Disconnected"

            End If

        End If




    End Sub

    Private Sub GridDigitalDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellDoubleClick
        Dim iCol, iRow As Integer
        Dim strPrefix As String

        ' Column 0, the row header column and header rows (negative index) never open a dialog.
        If (e.ColumnIndex <= 0) OrElse (e.RowIndex < 0) Then
            Return
        End If

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        ' Options 1 and 2 open the tag information dialog. Higher options open the force dialog,
        ' whose title comes from the selected force radio button.
        If (m_iDigitalOption <= 2) Then
            ' Tag cells sit in odd columns and each one is followed by its value cell. The bit
            ' index inside a row is (iCol+1)/2-1, so column 1 gives bit 0 and column 15 gives bit
            ' 7.
            If ((iCol - 1) Mod 2 = 0) Then
                If (cboDisplayDIO.Text = m_sTag) Then
                    frmTagInformation.f_strTag = sender.Item(iCol, iRow).Value
                Else
                    If (m_iDigitalOption = 1) Then
                        strPrefix = "I"
                    Else
                        strPrefix = "Q"
                    End If

                    ' Arithmetic binds tighter than &, so the whole sum is subtracted before the
                    ' prefix is joined. For example, row 2, column 3 gives 16+2-1 = 17, which
                    ' produces "I17".
                    frmTagInformation.f_strTag = strPrefix & ((iRow * 8) + ((iCol + 1) / 2)) - 1
                End If
            Else
                Return
            End If

            If (m_iDigitalOption = 1) Then
                ' Option 1 packs four grid rows into one address word (32 bits), while option 2
                ' packs two (16 bits). For example, row 5, column 3 under option 1 gives (1*8)+2-1
                ' = 9, so the address is the column-0 text followed by ".9".
                frmTagInformation.txtAddress.Text = sender.Item(0, iRow).Value & "." & ((iRow Mod 4) * 8 + ((iCol + 1) / 2)) - 1
            Else
                frmTagInformation.txtAddress.Text = sender.Item(0, iRow).Value & "." & ((iRow Mod 2) * 8 + ((iCol + 1) / 2)) - 1
            End If


            frmTagInformation.f_sFormName = Name
            frmTagInformation.f_strNum = m_sSNum
            frmTagInformation.ShowDialog()

            ' Read only after ShowDialog returns. The flag is not reset here, so a true value left
            ' from an earlier dialog still triggers a refresh.
            If (f_flgIOUpdate) Then
                'DITag Refresh....

                f_flgDigitalRefresh = True

                If (f_sPrimaryCategory = cboMCateTag.Text) AndAlso (f_sSecondaryCategory = cboSCateTag.Text) Then
                    ' The query runs before the commit, so the commit works on the freshly queried
                    ' tag list.
                    btnQuery_Click(sender, New System.EventArgs)
                    btnCommit_Click(sender, New System.EventArgs)
                End If

            End If
        Else
            ' When no force radio button is checked, the title keeps whatever value the dialog
            ' already had.
            If optInputForceOn.Checked Then
                frmForceIO.f_strTitle = "Input Force On"
            ElseIf optInputForceOff.Checked Then
                frmForceIO.f_strTitle = "Input Force Off"
            ElseIf optOutputForceOn.Checked Then
                frmForceIO.f_strTitle = "Output Force On"
            ElseIf optOutputForceOff.Checked Then
                frmForceIO.f_strTitle = "Output Force Off"
            End If

            If (iCol - 1) Mod 2 = 0 Then
                If cboDisplayDIO.Text = m_sTag Then
                    frmForceIO.f_strTag = sender.Item(iCol, iRow).Value

                Else
                    ' Options 3 and 4 force inputs ("I"), and any other option forces outputs
                    ' ("Q").
                    If (m_iDigitalOption = 3) OrElse (m_iDigitalOption = 4) Then
                        strPrefix = "I"
                    Else
                        strPrefix = "Q"
                    End If

                    frmForceIO.f_strTag = strPrefix & ((iRow * 8) + ((iCol + 1) / 2)) - 1
                End If

                ' The current bit value comes from the value cell just right of the clicked tag
                ' cell.
                frmForceIO.f_bolValue = sender.Item(iCol + 1, iRow).Value
                ' Integer division maps columns 1, 3 … 15 to bits 0 … 7. For example, row 2,
                ' column 3 gives m_iDigitalAddr+1+16.
                frmForceIO.f_iPos = CStr(m_iDigitalAddr + ((iCol) \ 2) + (iRow * 8))
            Else
                Return
            End If

            If (m_iDigitalOption = 3) OrElse (m_iDigitalOption = 4) Then
                ' Uses the same 32-bit versus 16-bit word split as the tag dialog, with options 3
                ' and 4 taking the four-rows-per-word layout.
                frmForceIO.txtAddress.Text = sender.Item(0, iRow).Value & "." & ((iRow Mod 4) * 8 + ((iCol + 1) / 2)) - 1
            Else
                frmForceIO.txtAddress.Text = sender.Item(0, iRow).Value & "." & ((iRow Mod 2) * 8 + ((iCol + 1) / 2)) - 1
            End If

            frmForceIO.f_strNum = m_sSNum
            frmForceIO.ShowDialog()

        End If
    End Sub

    Private Sub GridDigitalDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalDisplay.CellMouseLeave
        ' Text is cleared only when leaving row 15 under option 2. Other cells rely on the next
        ' mouse move to overwrite or clear it.
        If (m_iDigitalOption = 2) AndAlso (e.RowIndex = 15) Then
            StatusMessage.Text = ""
            Status2.Text = ""
        End If
    End Sub

    Private Sub GridDigitalDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalDisplay.CellMouseMove
        Dim iCol, iRow As Integer

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        ' Row -1 is the column header, so it shows no address.
        If iRow = -1 Then
            StatusMessage.Text = ""
            Status2.Text = ""
            Return
        End If

        ' The odd-column test and address formula match the double-click handler, so the hovered
        ' address equals the one the dialog would show. Value cells clear the status text.
        If ((iCol - 1) Mod 2 = 0) Then
            If (m_iDigitalOption = 1) Then
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & ((iRow Mod 4) * 8 + ((iCol + 1) / 2)) - 1

                If cboDisplayDIO.Text = m_sAlias Then

                    Status2.Text = LoadLangString("0233")
                Else
                    Status2.Text = LoadLangString("0233")
                End If
            Else
                StatusMessage.Text = LoadLangString("0232") & " : " & sender.Item(0, iRow).Value & "." & ((iRow Mod 2) * 8 + ((iCol + 1) / 2)) - 1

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
    ''' Leaving the whole grid clears both status panels, including row 15 cases that CellMouseLeave
    ''' skips.
    ''' </summary>
    Private Sub GridDigitalDisplay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDigitalDisplay.MouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridDigitalFlagDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellDoubleClick
        Dim iCol As Integer
        Dim iTmp As Integer
        Dim iRow As Integer

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        ' In the flag grid, tag cells are the even columns, column 0 included, unlike the odd
        ' columns of the digital grid.
        If iCol Mod 2 = 0 AndAlso iRow >= 0 Then
            If cboDisplayDFlag.Text = m_sTag Then

                frmTagInformation.f_strTag = sender.Item(iCol, iRow).Value
                ' When tag names are displayed, the address is the tag text without its first
                ' character.
                frmTagInformation.txtAddress.Text = Mid(sender.item(iCol, iRow).value, 2)
            Else
                ' Because iCol is even, iCol/2 is exact. For example, row 3, column 4 gives 26
                ' (M26), and the bottom option adds 256 to give M282.
                iTmp = iRow * 8 + iCol / 2
                If optFlagBottom.Checked Then
                    iTmp = iTmp + 256
                End If

                frmTagInformation.f_strTag = "M" & CStr(iTmp)
                frmTagInformation.txtAddress.Text = CStr(iTmp)

            End If

        Else

            Return

        End If

        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.ShowDialog()

        If (f_flgIOUpdate) Then
            ' Flags are not re-queried here. The refresh flag is only set and left for later
            ' processing.
            m_flgDFlagRefresh = True
        End If
    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDigitalFlagDisplay.CellMouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""

    End Sub

    Private Sub GridDigitalFlagDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridDigitalFlagDisplay.CellMouseMove
        Dim iCol As Integer
        Dim iRow As Integer

        iCol = e.ColumnIndex
        iRow = e.RowIndex

        ' Only Status2 changes on hover in this grid, and StatusMessage is left as is.
        If iCol Mod 2 = 0 Then

            Status2.Text = LoadLangString("0233")
        Else
            Status2.Text = ""
        End If

    End Sub

End Class
