' Handles the main-category edit cycle on this form: committing or rolling back a pending Query,
' Add or Update, importing categories from an Access file, and stepping through the sub-category
' grid. A commit first rejects a duplicate description within the current SNum, then runs a
' parameterized insert or update, reloads the main and sub grids, and sets a group of refresh
' flags. m_sMainAction selects each branch and is cleared after a commit or rollback. m_sMainAnd
' holds the filter that later reloads reuse. m_iSubCurrentRow and m_iSubRowCount drive sub
' navigation. Import opens a modal dialog and reloads only if f_flgRefreshDB1188 comes back True.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Import sets this False just before the category dialog opens and reads it after the dialog
    ''' closes; the reload runs only if it has become True in between.
    ''' </summary>
    Public f_flgRefreshDB1188 As Boolean

    ''' <summary>
    ''' btnQuery2_Click passes this status text, pending action and key control to
    ''' gs_SetActionLayout together, with "Query" as the action.
    ''' </summary>
    Private m_sSubStatus As String
    Private m_sSubAction As String
    Private m_objSubKey As Object
    ''' <summary>
    ''' Import compares the chosen file path against this and refuses to import when the two strings
    ''' are equal.
    ''' </summary>
    Public f_sDatabaseFile As String

    Protected WithEvents btnRollBack1 As System.Windows.Forms.Button
    Protected WithEvents btnCommit1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs the action in m_sMainAction, refreshes both grids, restores the selection, then returns
    ''' the main group to idle; any validation or database error exits early and leaves the action
    ''' pending so the user can correct it or roll back.
    ''' </summary>
    Private Sub btnCommit1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCommit1.Click
        Dim flgExist As Boolean
        Dim iIndex, iRowCount, iSelectedRow, j, k As Integer
        Dim cmdDatabase As OleDbCommand
        Dim drDatabase As OleDbDataReader
        Dim sValue, sSqlCmd, sMainID As String
        Dim sQuery As String = ""
        Dim expError As Exception
        Dim i, iLen As Integer
        Dim sTemp() As String
        Dim obj As Object
        Dim Temp As Object
        Dim sDesc As String
        Dim Grid As DataGridView
        flgExist = False

        ' Add rejects any row in the same SNum whose description equals the trimmed one; Update
        ' runs the same check but excludes its own MainID, so saving an unchanged description does
        ' not count as a duplicate. Single quotes are doubled, so a'b is written as a''b.
        If m_sMainAction = "Add" Then
            ReDim sTemp(6)
            sTemp(0) = "Select * From " : sTemp(1) = m_sMainTableName : sTemp(2) = " Where SNum='" : sTemp(3) = m_sSNum
            sTemp(4) = "' And MDesc ='" : sTemp(5) = Replace(Trim(MDesc.Text), "'", "''") : sTemp(6) = "'"
            sQuery = String.Concat(sTemp)
        ElseIf m_sMainAction = "Update" Then
            ReDim sTemp(8)
            sTemp(0) = "Select * From " : sTemp(1) = m_sMainTableName : sTemp(2) = " Where SNum='" : sTemp(3) = m_sSNum
            sTemp(4) = "' And MainID <> '" : sTemp(5) = Replace(MainID.Text, "'", "''") : sTemp(6) = "' And MDesc ='"
            sTemp(7) = Replace(Trim(MDesc.Text), "'", "''") : sTemp(8) = "'"
            sQuery = String.Concat(sTemp)
        ElseIf m_sMainAction = "Query" Then
            ' Query writes nothing, so it skips the duplicate check and goes straight to building
            ' its filter.
            GoTo Process
        End If

        cmdDatabase = New OleDbCommand(sQuery, g_cnControl)
        drDatabase = cmdDatabase.ExecuteReader

        ' Only whether a row exists matters, and the reader is closed before the message box and
        ' before any later command on g_cnControl.
        If drDatabase.HasRows Then
            flgExist = True
        End If
        drDatabase.Close()
        If flgExist Then
            ' In English a space separates the two message parts; in other languages they are
            ' joined directly.
            If frmMainMDI.f_sLanguage = "Eng" Then
                sQuery = MDesc.Text & " " & LoadLangString("9058") & " " & LoadLangString("0211")
            Else
                sQuery = MDesc.Text & " " & LoadLangString("9058") & LoadLangString("0211")
            End If
            MsgBox(sQuery & Space(6), MsgBoxStyle.Exclamation, "Control Monitor")
            Exit Sub
        End If

Process:
        'check each control on grpbox
        gs_TrimControls(grpMainClass)

        ' An empty description is rejected only for Add and Update; Query may leave it blank.
        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            If MDesc.Text = "" Then
                MDesc.Focus()
                Call MsgBox(LoadLangString("0310") & Space(6), MsgBoxStyle.Exclamation, "Control Monitor")
                Exit Sub
            End If
        End If

        sSqlCmd = "" : sDesc = MDesc.Text

        Select Case m_sMainAction
            Case "Query"
                iRowCount = 1
                ' The query filter is stored in m_sMainAnd so the reloads below, and later
                ' commits, reuse the same SNum and field conditions.
                m_sMainAnd = "And SNum='" & m_sSNum & "' " & gf_GetAndLikeCondition(grpMainClass)
            Case "Add"
                iRowCount = 2
                ReDim sTemp(2)
                ' OleDb binds "?" placeholders by position, not name, so the AddWithValue calls
                ' must follow column order: SNum, MainID, MDesc for the insert, and MDesc, SNum,
                ' MainID for the update.
                sTemp(0) = "Insert Into " : sTemp(1) = m_sMainTableName : sTemp(2) = " Values(?,?,?)"
                sSqlCmd = String.Concat(sTemp)
            Case "Update"
                iRowCount = 3
                ReDim sTemp(2)
                sTemp(0) = "Update " : sTemp(1) = m_sMainTableName : sTemp(2) = " Set MDesc=? Where SNum=? And MainID=?"
                sSqlCmd = String.Concat(sTemp)
                ' Remembers which row was being edited so the grid can return to it after the
                ' update.
                iSelectedRow = m_iMainCurrentRow : MainID.ReadOnly = False
        End Select

        sMainID = ""


        If m_sMainAction = "Add" Or m_sMainAction = "Update" Then
            cmdDatabase = New OleDbCommand(sSqlCmd, g_cnControl)
            If m_sMainAction = "Add" Then
                cmdDatabase.Parameters.AddWithValue("?", m_sSNum)
                cmdDatabase.Parameters.AddWithValue("?", MainID.Text)
                cmdDatabase.Parameters.AddWithValue("?", MDesc.Text)
            Else
                cmdDatabase.Parameters.AddWithValue("?", MDesc.Text)
                cmdDatabase.Parameters.AddWithValue("?", m_sSNum)
                cmdDatabase.Parameters.AddWithValue("?", MainID.Text)
            End If
            Try
                ' k first holds the affected-row count, then is replaced by the number of rows
                ' matching the saved key under the current m_sMainAnd filter. The branches below
                ' read that second value: k > 0 means the saved record is visible under the
                ' current filter.
                k = cmdDatabase.ExecuteNonQuery()
                gs_ReleaseLabelAlarm(grpMainClass)
                sMainID = m_objMainKey.Text
                k = gf_GetRowCount("Select Count(*) From " & m_sMainTableName & " Where " & m_objMainKey.Name & "='" & Replace(sMainID, "'", "''") & "' " & m_sMainAnd & " And SNum='" & m_sSNum & "'")
            Catch expError
                m_objMainKey.Focus()
                MsgBox(expError.Message & Space(6), MsgBoxStyle.Exclamation, "Control Monitor")
                Exit Sub
            End Try
        End If

        GridCategoryMain.Enabled = True
        If m_sMainAction = "Query" Then
            gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
            m_iMainCurrentRow = 0
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            m_iSubCurrentRow = 0
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ElseIf m_sMainAction = "Add" Then
            ' The record matches the filter, so the grid is reloaded in order, the new row is
            ' found by its key, and the first of columns 0 to 2 that is visible becomes the
            ' current cell.
            If k > 0 Then
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
                iSelectedRow = gf_GetSelectedRow(GridCategoryMain, m_objMainKey, sMainID)
                GridCategoryMain.Focus()

                If GridCategoryMain.Rows(iSelectedRow).Cells(0).Visible Then
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(0, iSelectedRow)
                ElseIf GridCategoryMain.Rows(iSelectedRow).Cells(1).Visible Then
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(1, iSelectedRow)
                Else
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(2, iSelectedRow)
                End If

                gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, iSelectedRow, m_iMainRowCount)
            Else
                m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(sMainID, "'", "''") & "'"
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                lblMainRecord.Text = LoadLangString("0215") & " : 1 / 1"
            End If

            gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            m_iSubCurrentRow = 0
            gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ElseIf m_sMainAction = "Update" Then
            If k > 0 Then
                ' The in-memory table row is updated and the previous row restored before the full
                ' reload, so the selection stays on the edited record.
                gs_UpdateDataTable(grpMainClass, m_dtMainTable, m_objMainKey)
                GridCategoryMain.Focus()
                m_iMainCurrentRow = iSelectedRow
                If GridCategoryMain.Rows(m_iMainCurrentRow).Cells(0).Visible Then
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(0, m_iMainCurrentRow)
                ElseIf GridCategoryMain.Rows(m_iMainCurrentRow).Cells(1).Visible Then
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(1, m_iMainCurrentRow)
                Else
                    GridCategoryMain.CurrentCell = GridCategoryMain.Item(2, m_iMainCurrentRow)
                End If
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd & m_sMainOrderBy, m_iMainRowCount, True)
                gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
            Else
                ' As with Add, a record outside the filter replaces the filter with a condition on
                ' its key alone.
                m_sMainAnd = "And " & m_objMainKey.Name & "='" & Replace(sMainID, "'", "''") & "'"
                gs_FillDataTable(m_dtMainTable, GridCategoryMain, m_sMainSelectFrom & m_sMainAnd, m_iMainRowCount, True)
                gs_FillDataTable(m_dtSubTable, GridCategorySub, GetSubQuery(""), m_iSubRowCount, True)
            End If
        End If


        ' k is only assigned on Add and Update, so a Query leaves it 0 and skips this search.
        ' Otherwise the first grid row whose column 2 equals the description saved before the
        ' write becomes current and is scrolled into view.
        If k > 0 Then
            For iIndex = 0 To GridCategoryMain.Rows.Count - 1
                If GridCategoryMain.Rows(iIndex).Cells(2).Value = sDesc Then
                    m_iMainCurrentRow = iIndex
                    GridCategoryMain.FirstDisplayedScrollingRowIndex = iIndex
                    gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
                    Exit For
                End If
            Next 'iIndex
        End If

        grpMainClass.Enabled = True : grpSubClass.Enabled = True

        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)

        ' After any completed commit, Query included, the action is cleared, the data structures
        ' are reinitialised and every refresh flag below is set True.
        m_sMainAction = "" : lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")

        InitialMainStruct() : InitialSubStruct()
        InitialDBMainStruct() : InitialDBSubStruct()

        m_flgTagRefresh = True

        m_flgDIQRefresh = True : m_flgDFlagRefresh = True

        m_flgAIQRefresh = True : m_flgAFlagRefresh = True

        m_flgCateAllTagsRefresh = True : m_flgRefreshGridAllTags = True
        m_flgDBRefresh = True
    End Sub

    ''' <summary>
    ''' For Add and Query it redisplays the current sub record, or clears the sub group if that grid
    ''' is empty, and makes every sub row visible; Update leaves the sub side unchanged. In all
    ''' cases it clears the action, makes the key editable again and redisplays the current main
    ''' record, or clears the main group when there are no rows.
    ''' </summary>
    Private Sub btnRollBack1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRollBack1.Click
        Dim i, j As Integer

        If m_sMainAction = "Add" Or m_sMainAction = "Query" Then
            If GridCategorySub.RowCount > 0 Then
                gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
            Else
                gs_ClearControls(grpSubClass)
            End If
            For i = 0 To GridCategorySub.RowCount - 1
                GridCategorySub.Rows(i).Visible = True
            Next i
        End If

        m_sMainAction = "" : m_objMainKey.ReadOnly = False
        lblMainStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0304")
        GridCategoryMain.Enabled = True : gs_ReleaseLabelAlarm(grpMainClass)
        gs_SetControlsEnabled(grpMainClass, btnCommit1, btnRollBack1, True)
        grpSubClass.Enabled = True
        If GridCategoryMain.RowCount > 0 Then
            gs_DisplayRecord(grpMainClass, lblMainRecord, m_dtMainTable, GridCategoryMain, m_iMainCurrentRow, m_iMainRowCount)
        Else
            gs_ClearControls(grpMainClass)
        End If
    End Sub

    Private Sub btnImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnImport.Click
        With OpenCategoryFile
            ' Import is refused while m_flgWriteToDB is set or the real-time timer is running.
            If m_flgWriteToDB Then
                MsgBox(LoadLangString("9046") & Space(6) & vbNewLine & LoadLangString("9049"), MsgBoxStyle.Exclamation, "Control Monitor")
                Exit Sub
            ElseIf TimerRealTime.Enabled = True Then
                MsgBox(LoadLangString("9047") & Space(6) & vbNewLine & LoadLangString("9049"), MsgBoxStyle.Exclamation, "Control Monitor")
                Exit Sub
            Else
                .Title = LoadLangString("9016") : .AddExtension = True
                .Filter = "Access Files(*.mdb)|*.mdb"
                .FileName = m_sCategoryFile
                If .ShowDialog = System.Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If

                ' Turning "StartupPath/" into "StartupPath\" lets a forward-slash path under the
                ' startup folder match f_sDatabaseFile; the comparison is otherwise an exact,
                ' case-sensitive string match.
                If Replace(.FileName, Application.StartupPath & "/", Application.StartupPath & "\") = f_sDatabaseFile Then
                    MsgBox(LoadLangString("9050") & Space(6), MsgBoxStyle.Exclamation, "Control Monitor")
                    Exit Sub
                End If
            End If

            m_sCategoryFile = .FileName
        End With
        f_flgRefreshDB1188 = False
        ' The monitor and display timers are stopped only while the modal dialog is open and
        ' restarted whatever its result.
        TimerMonitor.Enabled = False : TimerDisplay.Enabled = False
        frmCategoryFile.f_sFormName = Me.Name
        frmCategoryFile.f_sNum = m_sSNum
        ' The dialog gets the form name, the current SNum, type "1" and the chosen file before it
        ' is shown.
        frmCategoryFile.f_sType = "1"
        frmCategoryFile.f_sFileName = m_sCategoryFile
        frmCategoryFile.ShowDialog()
        TimerMonitor.Enabled = True : TimerDisplay.Enabled = True
        If Not f_flgRefreshDB1188 Then
            Exit Sub
        End If

        ' Live trend pens are reset only when that tab has been loaded. The query handler then the
        ' commit handler are called in that order, so the commit runs with whatever action the
        ' query handler leaves pending.
        ResetCategory()
        SetHistPens()
        If m_flgTabRTTrendLoaded = True Then SetRealPens()
        btnQuery1_Click(eventSender, eventArgs)
        btnCommit1_Click(eventSender, eventArgs)
    End Sub

    Private Sub btnFirst2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFirst2.Click
        ' With no sub rows there is nothing to show, so the index is not moved.
        If m_iSubRowCount = 0 Then Exit Sub
        m_iSubCurrentRow = 0
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        GridCategorySub.FirstDisplayedScrollingRowIndex = 0
    End Sub

    Private Sub btnPrevious2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrevious2.Click
        ' Stops at row 0. If the new row sits above the first displayed row, the grid scrolls up
        ' one row to keep it visible.
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = 0 Then Exit Sub
        m_iSubCurrentRow -= 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        If m_iSubCurrentRow < GridCategorySub.FirstDisplayedScrollingRowIndex Then
            GridCategorySub.FirstDisplayedScrollingRowIndex -= 1
        End If
    End Sub

    Private Sub btnNext2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext2.Click
        If m_iSubRowCount = 0 OrElse m_iSubCurrentRow = m_iSubRowCount - 1 Then Exit Sub
        m_iSubCurrentRow += 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ' Example: with row 5 first displayed and 10 rows fully shown, the last visible row is 14;
        ' moving to row 15 scrolls the top to row 6.
        If m_iSubCurrentRow > GridCategorySub.DisplayedRowCount(True) + GridCategorySub.FirstDisplayedScrollingRowIndex - 1 Then
            GridCategorySub.FirstDisplayedScrollingRowIndex += 1
        End If
    End Sub

    Private Sub btnLast2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnLast2.Click
        If m_iSubRowCount = 0 Then Exit Sub
        m_iSubCurrentRow = m_iSubRowCount - 1
        gs_DisplayRecord(grpSubClass, lblSubRecord, m_dtSubTable, GridCategorySub, m_iSubCurrentRow, m_iSubRowCount)
        ' Scrolls so the last grid row is the first displayed, which shows the final record.
        GridCategorySub.FirstDisplayedScrollingRowIndex = GridCategorySub.Rows.Count - 1
    End Sub

    Private Sub btnQuery2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnQuery2.Click
        ' A sub query needs a main category to belong to, so it does nothing while the main grid
        ' is empty.
        If GridCategoryMain.RowCount = 0 Then Exit Sub
        gs_SetActionLayout(grpSubClass, lblSubStatus, m_objSubKey, btnCommit2, _
                           btnRollBack2, m_sSubAction, "Query", m_sSubStatus, "Query", GridCategorySub)
        ' The main group is locked while the sub action is pending, and m_iGridSelected is set to
        ' 2.
        grpMainClass.Enabled = False
        m_iGridSelected = 2
    End Sub
End Class
