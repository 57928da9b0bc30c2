' Shows controller data in two grids. Double-clicking a tag cell in the analog flag grid opens a
' tag dialog, and hovering shows hints. Three query routines fill GridDatabase through the shared
' connection g_cnControl. Each routine runs its SQL once through a reader only to pick the grid
' line colour, then runs it again through an adapter and binds the result. Fixed column positions
' then get widths and headers, and rows are coloured by the text in column 6. The digital and
' analog routines also number the I/O columns from a start value and, when a category is chosen,
' show only the columns whose tags belong to it; ExitForm closes g_cnControl, so no query can run
' after it.
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Together with m_sDBSubID, concatenated main then sub, this forms the key compared with each
    ''' tag entry's Category when columns are filtered by category; the code here only reads the two
    ''' fields.
    ''' </summary>
    Private m_sDBMainID As String
    Private m_sDBSubID As String

    ''' <summary>
    ''' Turns a double-clicked tag cell into a tag name and address and opens frmTagInformation
    ''' modally. Clicks outside tag columns or on the header row do nothing.
    ''' </summary>
    Private Sub GridAnalogFlagDisplay_CellDoubleClick(ByVal sender As Object, _
                                                  ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                                  Handles GridAnalogFlagDisplay.CellDoubleClick
        Dim iCol As Integer = e.ColumnIndex
        Dim iTag As Integer
        Dim iRow As Integer = e.RowIndex

        ' Tag cells sit in even columns. The header row has iRow -1, and a row-header click has
        ' ColumnIndex -1, where -1 Mod 2 is -1 rather than 0, so both go to Exit Sub.
        If iCol Mod 2 = 0 AndAlso iRow >= 0 Then  'Tag Fields
            ' When the grid shows tag names, the cell text is the tag and its text from the third
            ' character on is the address; Mid drops the first two characters.
            If cboDisplayAFlag.Text = m_sTag Then
                frmTagInformation.f_strTag = sender.Item(iCol, iRow).Value
                frmTagInformation.txtAddress.Text = Mid(sender.item(iCol, iRow).value, 3)
            Else
                ' Otherwise the tag number comes from the cell position, eight tags per row with
                ' one per even column. For example, row 3, column 4 gives 3*8 + 4/2 = 26, so the
                ' tag is "AM26". iCol/2 is floating division but exact because iCol is even.
                iTag = iRow * 8 + iCol / 2
                ' The bottom option adds 256, so the same cell gives 282.
                If optAnalogFlagBottom.Checked Then
                    iTag = iTag + 256
                End If
                frmTagInformation.f_strTag = "AM" & iTag
                frmTagInformation.txtAddress.Text = iTag
            End If
        Else
            Exit Sub
        End If
        ' The serial number must be set before ShowDialog, which blocks until the dialog closes.
        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.ShowDialog()
        ' f_flgIOUpdate is checked only after the modal dialog returns, and a True value raises
        ' m_flgAFlagRefresh.
        If f_flgIOUpdate = True Then
            m_flgAFlagRefresh = True
        End If
    End Sub

    Private Sub GridAnalogFlagDisplay_CellMouseLeave(ByVal sender As Object, _
                                                  ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
                                                  Handles GridAnalogFlagDisplay.CellMouseLeave
        ' Clears both status labels when the pointer leaves a cell, so no hint stays behind.
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridAnalogFlagDisplay_CellMouseMove(ByVal sender As Object, _
                                                  ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) _
                                                  Handles GridAnalogFlagDisplay.CellMouseMove
        Dim lCol As Integer = e.ColumnIndex
        Dim lRow As Integer = e.RowIndex

        ' Only tag (even) columns show the localised hint. Other columns, including the row header
        ' at ColumnIndex -1, clear it.
        If lCol Mod 2 = 0 Then  'Tag Fields
            Status2.Text = LoadLangString("0233")
        Else
            Status2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Re-enables the refresh menu item and toolbar button, then takes one of two paths depending
    ''' on the active form. Both paths end by closing g_cnControl.
    ''' </summary>
    Private Sub ExitForm()
        ' Both flags are reset before the paths split, so they hold whichever path is taken.
        m_flgLoadHasDone = False
        g_flgFormDBControllerIsOpen = False
        frmMainMDI.MenuItemRefresh.Enabled = True
        frmMainMDI.ToolbarRefresh.Enabled = True
        ' Opened by frmMain (its cmdDBController_Click), what that disabled comes back there
        ' instead, and ControllerRtcForm is left alone.
        If TypeOf g_frmActiveForm Is frmMain Then
            ' The early Exit Sub skips the delay and the control and timer re-enabling below, but
            ' it still closes the connection first.
            frmMain.DBControllerClosed(f_iBaudRate)
            g_cnControl.Close()
            Exit Sub
        End If
        ' Otherwise the RTC form's date, time, sync and database buttons are turned back on.
        ControllerRtcForm.cboYear.Enabled = True
        ControllerRtcForm.cboMonth.Enabled = True
        ControllerRtcForm.cboDay.Enabled = True
        ControllerRtcForm.txtHour.Enabled = True
        ControllerRtcForm.txtMin.Enabled = True
        ControllerRtcForm.txtSec.Enabled = True
        ControllerRtcForm.cmdSyncRTC.Enabled = True
        ControllerRtcForm.cmdDBController.Enabled = True
        ' Blocks the UI thread for a delay computed from f_iBaudRate, so the tree and both timers
        ' come back only after that pause.
        System.Threading.Thread.Sleep(Delay(f_iBaudRate))
        frmTree.TreeView1.Enabled = True
        ControllerRtcForm.TimerSearch.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True
        g_cnControl.Close()
    End Sub

    ''' <summary>
    ''' Binds the system-information result of sSql to GridDatabase. The layout indexes columns 0 to
    ''' 37, so the result needs at least 38 columns or the Columns indexing throws. Columns 9–11 and
    ''' 29–37 are hidden.
    ''' </summary>
    Private Sub QuerySysInfo(ByVal sSql As String)
        Dim lColor As Color
        Dim dDA As OleDbDataAdapter
        Dim dDS As DataSet = New DataSet()
        Dim dCommand As New OleDbCommand(sSql, g_cnControl)
        ' The reader only decides the grid line colour: white for an empty result, light grey
        ' otherwise.
        Dim dDR As OleDbDataReader = dCommand.ExecuteReader
        Dim lIndex As Integer
        Dim iRows As Integer

        If dDR.HasRows = False Then
            lColor = Color.White
        Else
            lColor = Color.LightGray
        End If
        ' The reader must be closed before the adapter runs the same SQL on g_cnControl, because
        ' an OleDb connection allows only one open reader at a time. The query therefore executes
        ' twice.
        dDR.Close()

        dDA = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        ' Fill runs the query again into a table named "Rock", and binding the grid to it replaces
        ' the previous result.
        dDA.Fill(dDS, "Rock")
        With Me.GridDatabase
            .DataSource = dDS.Tables("Rock")
            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(5).HeaderCell.Style.Font = g_fFontC8
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Width = 70
            .Columns(12).HeaderText = "Temp (°C)"
            .Columns(13).Width = 70
            .Columns(13).HeaderText = "Condition"
            .Columns(14).Width = 85
            .Columns(14).HeaderText = "Operating" & vbCrLf & "Time (ms)"
            .Columns(15).Width = 85
            .Columns(15).HeaderText = "Redundancy" & vbCrLf & "Status"
            .Columns(16).Width = 70
            .Columns(16).HeaderText = "System" & vbCrLf & "Status 1"
            .Columns(17).Width = 70
            .Columns(17).HeaderText = "System" & vbCrLf & "Status 2"
            .Columns(18).Width = 70
            .Columns(18).HeaderText = "Min Hist" & vbCrLf & "Temp (°C)"
            .Columns(19).Width = 70
            .Columns(19).HeaderText = "Max Hist" & vbCrLf & "Temp (°C)"
            .Columns(20).Width = 90
            .Columns(20).HeaderText = "High Protect" & vbCrLf & "Temp (°C)"
            .Columns(21).Width = 90
            .Columns(21).HeaderText = "Low Protect" & vbCrLf & "Temp (°C)"
            .Columns(22).Width = 70
            .Columns(22).HeaderText = "LCM Ctrl" & vbCrLf & "Register"
            .Columns(23).Width = 70
            .Columns(23).HeaderText = "Controller" & vbCrLf & "Fault"
            .Columns(24).Width = 85
            .Columns(24).HeaderText = "Scan Cycle" & vbCrLf & "Time (ms)"
            .Columns(25).Width = 85
            .Columns(25).HeaderText = "Scan Time" & vbCrLf & "Flag"
            .Columns(26).Width = 70
            .Columns(26).HeaderText = "Power on" & vbCrLf & "Hours (hr)"
            .Columns(27).Width = 70
            .Columns(27).HeaderText = "Power on" & vbCrLf & "Count"
            .Columns(28).Width = 70
            .Columns(28).HeaderText = "Download" & vbCrLf & "Number"
            For lIndex = 29 To 37
                .Columns(lIndex).Visible = False
            Next

            .GridColor = lColor

            .Refresh()

            ' Rows whose column 6 holds "Disconnected" turn red and all others black. The label
            ' shows 1 over the row count, or "0 / 0" when there are no rows.
            If .RowCount > 0 Then
                For iRows = 0 To .RowCount - 1
                    If .Rows(iRows).Cells(6).Value = "Disconnected" Then
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next iRows
                lblRecords.Text = LoadLangString("0215") & " : 1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Binds sSql's result and names columns from index 9 onward as sHead plus a number counting up
    ''' from iStartIndex. sHead "I", "Q" or "M" also picks the tag array used for category
    ''' filtering. The first nine columns get the same widths as in QuerySysInfo.
    ''' </summary>
    Private Sub QueryDigital(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim lColor As Color
        Dim fstIndex As Integer
        Dim iEnd As Integer
        Dim dDA As OleDbDataAdapter
        Dim dDS As DataSet = New DataSet()
        Dim dCommand As New OleDbCommand(sSql, g_cnControl)
        Dim dDR As OleDbDataReader = dCommand.ExecuteReader
        Dim lIndex As Integer
        Dim x As Integer
        Dim iRows As Integer

        If dDR.HasRows = False Then
            lColor = Color.White
        Else
            lColor = Color.LightGray
        End If
        dDR.Close()

        dDA = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        dDA.Fill(dDS, "Rock")
        With Me.GridDatabase
            .DataSource = dDS.Tables("Rock")
            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60

            ' If the selection label contains sShiftRegister, naming stops at column 24, giving 16
            ' columns (9 to 24); otherwise it stops at 72, giving 64. With iStartIndex 0 and sHead
            ' "I", column 9 is "I0" and column 24 is "I15".
            fstIndex = IIf(InStr(Me.lblSelection.Text, sShiftRegister) > 0, 24, 72)
            For lIndex = 9 To fstIndex
                iEnd = iStartIndex + lIndex - 9
                .Columns(lIndex).HeaderText = sHead & iEnd
                .Columns(lIndex).Resizable = DataGridViewTriState.False
                .Columns(lIndex).Width = 40

                ' Among the digital heads only "I" contains "I", so only its headers get
                ' g_fFontC8; "Q" and "M" get g_fFontA9.
                If InStr(.Columns(lIndex).HeaderText, "I") > 0 Then
                    .Columns(lIndex).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns(lIndex).HeaderCell.Style.Font = g_fFontA9
                End If

                ' With a specific category chosen, a column starts hidden and is shown only if its
                ' tag has an entry whose Category equals m_sDBMainID & m_sDBSubID. The first match
                ' ends the search.
                If Me.cboMCateDB.Text = "All" Then
                    .Columns(lIndex).Visible = True
                Else
                    .Columns(lIndex).Visible = False
                    ' sHead selects which array is searched. Any other head leaves every named
                    ' column hidden.
                    If sHead = "I" Then
                        For x = 0 To UBound(m_arrDBTagDI)
                            If m_arrDBTagDI(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagDI(x).Tags = sHead & iEnd Then
                                ' In alias display mode the alias replaces the numbered header,
                                ' and the column becomes resizable and 60 wide. The font chosen
                                ' from the numbered header stays.
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagDI(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    ElseIf sHead = "Q" Then
                        For x = 0 To UBound(m_arrDBTagDQ)
                            If m_arrDBTagDQ(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagDQ(x).Tags = sHead & iEnd Then
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagDQ(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    ElseIf sHead = "M" Then
                        For x = 0 To UBound(m_arrDBTagDFlag)
                            If m_arrDBTagDFlag(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagDFlag(x).Tags = sHead & iEnd Then
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagDFlag(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    End If
                End If
            Next lIndex

            ' The line colour was fixed by the reader check before the grid was filled.
            .GridColor = lColor

            .Refresh()

            ' Uses the same row colouring and record label as QuerySysInfo.
            If .RowCount > 0 Then
                For iRows = 0 To .RowCount - 1
                    If .Rows(iRows).Cells(6).Value = "Disconnected" Then
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next iRows
                lblRecords.Text = LoadLangString("0215") & " : 1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Mirrors QueryDigital for the "AI", "AQ" and "AM" heads, with columns 55 wide and a different
    ''' cut-off for the last named column.
    ''' </summary>
    Private Sub QueryAnalog(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim lColor As Color
        Dim fstIndex As Integer
        Dim iEnd As Integer
        Dim dDA As OleDbDataAdapter
        Dim dDS As DataSet = New DataSet()
        Dim dCommand As New OleDbCommand(sSql, g_cnControl)
        Dim dDR As OleDbDataReader = dCommand.ExecuteReader
        Dim lIndex As Integer
        Dim x As Integer
        Dim iRows As Integer

        If dDR.HasRows = False Then
            lColor = Color.White
        Else
            lColor = Color.LightGray
        End If
        dDR.Close()

        dDA = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        dDA.Fill(dDS, "Rock")
        With Me.GridDatabase
            .DataSource = dDS.Tables("Rock")
            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60

            ' If the selection label contains sOutput with its spaces removed, naming stops at
            ' column 40, giving 32 columns (for example "AQ0" to "AQ31" from iStartIndex 0);
            ' otherwise it stops at 72, giving 64.
            fstIndex = IIf(InStr(Me.lblSelection.Text, EliminateSpace(sOutput)) > 0, 40, 72)
            For lIndex = 9 To fstIndex
                iEnd = iStartIndex + lIndex - 9
                .Columns(lIndex).HeaderText = sHead & iEnd
                .Columns(lIndex).Resizable = DataGridViewTriState.False
                .Columns(lIndex).Width = 55

                ' Of the three analog heads only "AI" contains "I", so only its headers get
                ' g_fFontC8.
                If InStr(.Columns(lIndex).HeaderText, "I") > 0 Then
                    .Columns(lIndex).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns(lIndex).HeaderCell.Style.Font = g_fFontA9
                End If

                If Me.cboMCateDB.Text = "All" Then
                    .Columns(lIndex).Visible = True
                Else
                    .Columns(lIndex).Visible = False
                    ' As in QueryDigital, the head picks the array searched, and a match in the
                    ' chosen category reveals the column and, in alias mode, renames and widens
                    ' it.
                    If sHead = "AI" Then
                        For x = 0 To UBound(m_arrDBTagAI)
                            If m_arrDBTagAI(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagAI(x).Tags = sHead & iEnd Then
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagAI(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    ElseIf sHead = "AQ" Then
                        For x = 0 To UBound(m_arrDBTagAQ)
                            If m_arrDBTagAQ(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagAQ(x).Tags = sHead & iEnd Then
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagAQ(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    ElseIf sHead = "AM" Then
                        For x = 0 To UBound(m_arrDBTagAFlag)
                            If m_arrDBTagAFlag(x).Category = m_sDBMainID & m_sDBSubID AndAlso _
                                m_arrDBTagAFlag(x).Tags = sHead & iEnd Then
                                If Me.cboDisplayDB.Text = m_sAlias Then
                                    .Columns(lIndex).HeaderText = m_arrDBTagAFlag(x).sAlias
                                    .Columns(lIndex).Resizable = DataGridViewTriState.True
                                    .Columns(lIndex).Width = 60
                                End If
                                .Columns(lIndex).Visible = True
                                Exit For
                            End If
                        Next x
                    End If
                End If
            Next lIndex

            ' White marks an empty result and light grey a filled one, as decided before the grid
            ' was filled.
            .GridColor = lColor

            .Refresh()

            ' Rows are coloured by column 6 and the record count label is set the same way as in
            ' the other two query routines.
            If .RowCount > 0 Then
                For iRows = 0 To .RowCount - 1
                    If .Rows(iRows).Cells(6).Value = "Disconnected" Then
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRows).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next iRows
                lblRecords.Text = LoadLangString("0215") & " : 1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If
        End With
    End Sub

End Class
