' Handles the sub-category edit panel beside the main category grid, and record navigation on the
' tag tab. Committing a sub-category checks for a duplicate description, runs the insert or
' update, and counts whether the saved key still matches the active filter. It then reloads or
' patches the sub grid and flags the other tabs for refresh. The grid handlers record which panel
' is active in m_iGridSelected and keep the current-row indexes in step with the edit panels;
' entering a main row reloads the sub grid for it. The tag tab's first, previous, next and last
' buttons move m_iCurrentRow over m_dtTable and scroll DataGridView1 to keep that row in view.
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabTag As System.Windows.Forms.TabPage
    Protected WithEvents btnTagHelp As System.Windows.Forms.Button
    Protected WithEvents lblRecordTag As System.Windows.Forms.Label
    Friend WithEvents cboSCateTag As System.Windows.Forms.ComboBox
    Friend WithEvents cboMCateTag As System.Windows.Forms.ComboBox
    Public WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Protected WithEvents btnRollBack As System.Windows.Forms.Button
    Protected WithEvents btnCommit As System.Windows.Forms.Button

    'Declare Variables for MainClass

    Private m_sAliasName As String
    ''' <summary>
    ''' Extra SQL condition, starting with "And", that GetSubQuery appends to the sub-category
    ''' query; a Query commit builds it from the panel, and a save whose row falls outside it
    ''' replaces it with a key-only match.
    ''' </summary>
    Private m_sSubAndLike As String

    ' Declare variables for Class Category
    Private m_dtTable As DataTable
    Private m_iRowCount As Integer
    Private m_iCurrentRow As Integer
    Private m_sTagStatus As String
    Private m_sAction As String
    ''' <summary>
    ''' Key control passed to gs_SetActionLayout when the tag tab enters query mode.
    ''' </summary>
    Private m_objKey As Object

    ''' <summary>
    ''' Main and sub category IDs for the tag tab; btnQuery_Click joins them into the Category
    ''' field.
    ''' </summary>
    Private m_sTagMainID As String
    Private m_sTagSubID As String

    Private Sub btnCommit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCommit2.Click

        Dim intError As Integer
        Dim sSQL As String = ""
        Dim sInsert As String
        Dim lngRowsAffected As Integer
        Dim cmd As OleDbCommand
        Dim dtrReader As OleDbDataReader
        Dim intCurrentID As Integer
        Dim sSubDesc As String = ""
        Dim flgDataExit As Boolean = False

        gs_TrimControls(grpSubClass)

        ' Add rejects any row with the same SNum, main ID and description; Update leaves out the
        ' row being edited, matched by SubID, so saving it unchanged is not a duplicate; Query
        ' skips the check.
        If m_sSubAction = "Add" Then
            sSQL = "Select * From " & m_sSubTableName & " Where SNum=? And MainID=? And SDesc=?"
        ElseIf m_sSubAction = "Update" Then
            sSQL = "Select * From " & m_sSubTableName & " Where SNum=? And MainID=? And SubID <> ? And SDesc =?"
        ElseIf m_sSubAction = "Query" Then
            GoTo SkipCheckDataExit
        End If

        cmd = New OleDbCommand(sSQL, g_cnControl)
        ' OleDb binds each ? by position, not by name, so parameters are added in placeholder
        ' order, and SubID is added only for Update, which has the extra placeholder.
        cmd.Parameters.AddWithValue("@SNum", m_sSNum)
        cmd.Parameters.AddWithValue("@MainID", MainID.Text)
        If m_sSubAction = "Update" Then
            cmd.Parameters.AddWithValue("@SubID", SubID.Text)
        End If
        cmd.Parameters.AddWithValue("@SDesc", SDesc.Text)
        dtrReader = cmd.ExecuteReader

        If dtrReader.HasRows = True Then
            flgDataExit = True
        End If
        ' Closed before the insert or update below runs on the same connection.
        dtrReader.Close()

        If flgDataExit = True Then
            ' English puts a space between the two localized fragments, while other languages join
            ' them directly; either way the method returns with the panel still in edit mode.
            If frmMainMDI.f_sLanguage = "Eng" Then
                sSubDesc = SDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0217")
            Else
                sSubDesc = SDesc.Text & " " & LoadLangString("9058") & LoadLangString("0217")
            End If
            MsgBox(sSubDesc & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Exit Sub
        End If
SkipCheckDataExit:

        ' Only saves need a description; the field gets focus and nothing is written.
        If m_sSubAction = "Add" Or m_sSubAction = "Update" Then
            If SDesc.Text = "" Then
                SDesc.Focus()
                MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End If

        sInsert = ""
        ' Kept so the saved row can be found again by its column 1 after the grid reloads.
        sSubDesc = SDesc.Text

        Select Case m_sSubAction

            Case "Query"
                intError = 1
                m_sSubAndLike = gf_GetAndLikeCondition(grpSubClass)

            Case "Add"
                intError = 2
                sInsert = "Insert Into " & m_sSubTableName & "  Values(?,?,?,?)"

            Case "Update"
                intError = 3
                sInsert = "Update " & m_sSubTableName & " Set SDesc=? Where SNum=? And MainID=? And SubID=?"
                ' The selected row index is taken before anything reloads, so the selection can be
                ' restored after the update.
                intCurrentID = m_iSubCurrentRow
                SubID.ReadOnly = False
        End Select

        sSQL = ""

        If m_sSubAction = "Add" Or m_sSubAction = "Update" Then
            cmd = New OleDbCommand(sInsert, g_cnControl)
            ' The insert fills the table's columns by position in the order SNum, MainID, SubID,
            ' SDesc; the update's order follows its Set clause and then its Where clause.
            If m_sSubAction = "Add" Then
                cmd.Parameters.AddWithValue("@SNum", m_sSNum)
                cmd.Parameters.AddWithValue("@MainID", MainID.Text)
                cmd.Parameters.AddWithValue("@SubID", SubID.Text)
                cmd.Parameters.AddWithValue("@SDesc", SDesc.Text)
            Else
                cmd.Parameters.AddWithValue("@SDesc", SDesc.Text)
                cmd.Parameters.AddWithValue("@SNum", m_sSNum)
                cmd.Parameters.AddWithValue("@MainID", MainID.Text)
                cmd.Parameters.AddWithValue("@SubID", SubID.Text)
            End If
            Try
                lngRowsAffected = cmd.ExecuteNonQuery()
                gs_ReleaseLabelAlarm(grpSubClass)
                ' sSQL now holds the saved sub key's text for the count below and the row lookup
                ' after it.
                sSQL = m_objSubKey.Text

                ' The affected-row count is replaced by a count of rows with this main key, this
                ' sub key and this SNum that also meet m_sSubAndLike. Above zero means the saved
                ' row shows under the current filter; zero means the filter hides it. Quotes are
                ' doubled to embed the values as literals, e.g. ab'c becomes ab''c.
                lngRowsAffected = gf_GetRowCount("Select Count(*) From " & m_sSubTableName & " " & m_sAliasName & " " & _
                                    "Where " & m_objMainKey.Name & "='" & Replace(m_objMainKey.Text, "'", "''") & "' " & _
                                    "And " & m_objSubKey.Name & "='" & Replace(sSQL, "'", "''") & "'" & m_sSubAndLike & " And SNum='" & Replace(m_sSNum, "'", "''") & "'")

            Catch ex As Exception
                ' On a failed write the key field gets focus and m_sSubAction stays set, so the
                ' user can correct and commit again.
                m_objSubKey.Focus()
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End Try
        End If

        GridCategorySub.Enabled = True

        If m_sSubAction = "Query" Then
            ' Reloads with the new filter and starts both grids at row 0.
            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
            m_iMainCurrentRow = 0
            m_iSubCurrentRow = 0
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        Else
            If m_sSubAction = "Add" Then
                ' The row is visible under the filter, so the grid reloads and the row is found by
                ' its key. Column 0 becomes the current cell, or column 1 if column 0 is hidden,
                ' because a hidden cell cannot be made current.
                If lngRowsAffected > 0 Then
                    gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                    intCurrentID = gf_GetSelectedRow(GridCategorySub, m_objSubKey, sSQL)
                    GridCategorySub.Focus()

                    If GridCategorySub.Rows(intCurrentID).Cells(0).Visible = True Then
                        GridCategorySub.CurrentCell = GridCategorySub.Item(0, intCurrentID)
                    Else
                        GridCategorySub.CurrentCell = GridCategorySub.Item(1, intCurrentID)
                    End If
                    m_iSubCurrentRow = intCurrentID
                    gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, intCurrentID, m_iSubRowCount)
                Else
                    ' The filter hides the new row, so it is replaced by a match on the key alone,
                    ' qualified by the alias when one is set; the grid then holds just that row,
                    ' hence "1 / 1".
                    If m_sAliasName <> "" Then
                        m_sSubAndLike = "And " & m_sAliasName & "." & m_objSubKey.Name & "='" & Replace(sSQL, "'", "''") & "'"
                    Else
                        m_sSubAndLike = "And " & m_objSubKey.Name & "='" & Replace(sSQL, "'", "''") & "'"
                    End If
                    gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                    lblSubRecord.Text = LoadLangString("0215") & " : " & "1" & " / " & "1"
                End If
            Else: If m_sSubAction = "Update" Then
                    If lngRowsAffected > 0 Then
                        ' The edited row is patched in the data table in place instead of being
                        ' queried again, so the remembered index still points at it.
                        gs_UpdateDataTable(grpSubClass, m_dtSubTable, m_objSubKey)
                        GridCategorySub.Focus()
                        m_iSubCurrentRow = intCurrentID
                        If GridCategorySub.Rows(m_iSubCurrentRow).Cells(0).Visible = True Then
                            GridCategorySub.CurrentCell = GridCategorySub.Item(0, m_iSubCurrentRow)
                        Else
                            GridCategorySub.CurrentCell = GridCategorySub.Item(1, m_iSubCurrentRow)
                        End If
                        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
                    Else
                        ' As for Add: the filter is narrowed to the edited key so the row stays
                        ' visible.
                        If m_sAliasName <> "" Then
                            m_sSubAndLike = "And " & m_sAliasName & "." & m_objSubKey.Name & "='" & Replace(sSQL, "'", "''") & "'"
                        Else
                            m_sSubAndLike = "And " & m_objSubKey.Name & "='" & Replace(sSQL, "'", "''") & "'"
                        End If
                        gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(m_sSubAndLike), m_iSubRowCount, True)
                    End If
                End If
            End If
        End If

        ' Runs only after a save whose row matched the filter; Query leaves the count at 0. The
        ' first grid row whose description equals the saved one becomes current and is scrolled to
        ' the top.
        If lngRowsAffected > 0 Then
            For intCurrentID = 0 To GridCategorySub.Rows.Count - 1
                If GridCategorySub.Rows(intCurrentID).Cells(1).Value = sSubDesc Then
                    m_iSubCurrentRow = intCurrentID
                    GridCategorySub.FirstDisplayedScrollingRowIndex = intCurrentID
                    gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
                    Exit For
                End If
            Next intCurrentID
        End If

        ' Re-enables both panels and clears the action, so the next commit needs a new Add, Update
        ' or Query.
        grpMainClass.Enabled = True
        grpSubClass.Enabled = True
        gs_SetControlsEnabled(grpSubClass, btnCommit2, btnRollBack2, True)
        m_sSubAction = ""
        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        'Make sure mainclass and subclass is database not changing
        InitialSubStruct()
        InitialDBSubStruct()

        ' Not refresh all grid when behind ClassCategory and AllTags
        m_flgTagRefresh = True
        m_flgDIQRefresh = True
        m_flgDFlagRefresh = True
        m_flgAIQRefresh = True
        m_flgAFlagRefresh = True
        m_flgCateAllTagsRefresh = True
        m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True

    End Sub

    Private Sub btnRollBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollBack2.Click

        ' Discards the pending action without touching the database and makes the key field
        ' editable again.
        m_sSubAction = ""
        m_objSubKey.ReadOnly = False

        lblSubStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
        GridCategorySub.Enabled = True

        gs_ReleaseLabelAlarm(grpSubClass)
        gs_SetControlsEnabled(grpSubClass, btnCommit2, btnRollBack2, True)

        grpMainClass.Enabled = True

        ' Shows the previously current row again, or empties the panel when the sub grid has no
        ' rows.
        If GridCategorySub.RowCount > 0 Then
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        Else
            gs_ClearControls(grpSubClass)
        End If

    End Sub

    Private Sub grpMainClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpMainClass.Click
        m_iGridSelected = 1 ' Main
    End Sub

    Private Sub GridCategoryMain_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.CellClick

        ' A header click reports row -1, which is ignored.
        If e.RowIndex < 0 Then
            'Do Nothing
        Else
            m_iGridSelected = 1 ' Main
            m_iMainCurrentRow = e.RowIndex
        End If

    End Sub

    Private Sub GridCategoryMain_ColumnHeaderMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridCategoryMain.ColumnHeaderMouseClick
        'Do Nothing
    End Sub

    Private Sub GridCategoryMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategoryMain.KeyDown
        m_iGridSelected = 1 ' Main
    End Sub

    Private Sub GridCategoryMain_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategoryMain.RowEnter

        ' While this flag is set the handler does nothing, so rows can change without reloading
        ' the sub grid.
        If g_flgExitRowEnter = True Then Exit Sub

        m_iMainCurrentRow = e.RowIndex
        gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)

        ' During a main Add or Del the sub grid keeps what it has.
        If m_sMainAction = "Add" Or m_sMainAction = "Del" Then
            Exit Sub
        End If

        ' Otherwise the sub grid is reloaded for the entered main row with no extra filter, and
        ' its first row is shown.
        m_iSubCurrentRow = 0
        gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

    End Sub

    Private Sub grpSubClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpSubClass.Click
        m_iGridSelected = 2 'Sub
    End Sub

    Private Sub GridCategorySub_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellClick

        If e.RowIndex < 0 Then
            'Do Nothing
        Else
            m_iGridSelected = 2 'Sub
            m_iSubCurrentRow = e.RowIndex
        End If

    End Sub

    Private Sub GridCategorySub_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.CellDoubleClick
        'Do Nothing
    End Sub

    Private Sub GridCategorySub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridCategorySub.KeyDown
        m_iGridSelected = 2 'Sub
    End Sub

    Private Sub GridCategorySub_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridCategorySub.RowEnter

        If g_flgExitRowEnter = True Then Exit Sub

        m_iSubCurrentRow = e.RowIndex
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)

    End Sub

    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        ' Nothing happens when the table is empty or the first row is already current.
        If m_iRowCount = 0 Or m_iCurrentRow = 0 Then
            Exit Sub
        End If

        m_iCurrentRow = 0
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        DataGridView1.FirstDisplayedScrollingRowIndex = 0
        DataGridView1.FirstDisplayedScrollingRowIndex = 0

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If m_iRowCount = 0 Or m_iCurrentRow = 0 Then
            Exit Sub
        End If

        m_iCurrentRow = m_iCurrentRow - 1
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        ' When the new row is above the first visible row, the grid scrolls up by one.
        If m_iCurrentRow < DataGridView1.FirstDisplayedScrollingRowIndex Then
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex - 1
        End If

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_iRowCount = 0 Or m_iCurrentRow = m_iRowCount - 1 Then
            Exit Sub
        End If

        m_iCurrentRow = m_iCurrentRow + 1
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        ' The last visible index is first displayed + fully displayed count - 1; e.g. 5 + 10 - 1 =
        ' 14, so stepping to row 15 scrolls down by one.
        If m_iCurrentRow > DataGridView1.DisplayedRowCount(False) + DataGridView1.FirstDisplayedScrollingRowIndex - 1 Then
            DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.FirstDisplayedScrollingRowIndex + 1
        End If
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        ' Nothing happens when the table is empty or the last row is already current.
        If m_iRowCount = 0 Or m_iCurrentRow = m_iRowCount - 1 Then
            Exit Sub
        End If

        m_iCurrentRow = m_iRowCount - 1
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
        DataGridView1.FirstDisplayedScrollingRowIndex = DataGridView1.Rows.Count - 1
    End Sub

    Private Sub btnQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuery.Click
        ' Puts the tag tab into query layout; the category combos and help button are then
        ' disabled so the category cannot change while the query is set up.
        gs_SetActionLayout(TabTag, lblRecordTag, m_objKey, btnCommit, btnRollBack, m_sAction, _
        "Query", m_sTagStatus, "Query", DataGridView1)

        cboMCateTag.Enabled = False
        cboSCateTag.Enabled = False
        btnTagHelp.Enabled = False

        m_iGridSelected = 3 ' Category

        ' Fixes the query's category to the joined IDs, e.g. main "A" and sub "01" give "A01".
        Category.Text = m_sTagMainID & m_sTagSubID
        Category.ReadOnly = True

    End Sub

End Class
