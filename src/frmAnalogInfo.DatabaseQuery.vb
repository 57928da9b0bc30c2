' Lets the user look up, delete and export rows of the Main table over the OleDb connection
' g_cnAnalog, filtered by a date-and-time range and a set of filter combo boxes. cmdQuery_Click
' and cmdDelete_Click both build the same range text from the From and To combos and append the
' filter clauses from GetSqlCondition, so a delete removes exactly the rows it counted. After a
' delete, cmdQuery_Click runs again to refresh the grid. The m_flgExportingToExcel flag is set by
' cmdExcel_Click, and while it is set every Query, Delete or Excel click returns at once. The
' combo key handlers keep the filters to list choices, and Timer1 opens the settings dialog
' outside the combo's own event.
Imports System.Data.OleDb

Partial Public Class frmAnalogInfo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the grid only after a count query shows the range holds no more than 3000 rows, then
    ''' disables column sorting so the grid keeps the order given by the SQL.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdQuery.Click
        Dim i As Integer
        Dim strQuery As String
        Dim cmdQuery2 As OleDbCommand
        Dim rdrQuery2 As OleDbDataReader
        Dim strCondition As String
        Dim strFirstPart As String
        Dim strSecondPart As String
        Dim iRowCount As Integer

        ' An export running on a worker thread reads the grid, so the grid must not be reloaded
        ' under it.
        If m_flgExportingToExcel = True Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The inner Top 3001 caps the count, so the database stops after 3001 rows: 5000 matching
        ' rows count as 3001, which is over 3000 and rejected, while exactly 3000 passes. Each
        ' bound is built as text, such as hour 08 and minute 30 giving '...'+'08:30:00'. The end
        ' bound uses second 59, so the whole To minute is included.
        strQuery = "Select Count(*) As RowCount From (Select Top 3001 " _
            & "Date From Main Where Date + Time Between '" + SqlText(cboDBYearFrom.Text) + "-" _
            + SqlText(cboDBMonthFrom.Text) + "-" + SqlText(cboDBDayFrom.Text) + "'+'" + SqlText(cboDBHourFrom.Text) _
            + ":" + SqlText(cboDBMinFrom.Text) + ":00' And '" + SqlText(cboDBYearTo.Text) + "-" + SqlText(cboDBMonthTo.Text) _
            + "-" + SqlText(cboDBDayTo.Text) + "'+'" + SqlText(cboDBHourTo.Text) + ":" + SqlText(cboDBMinTo.Text) _
            + ":59' "
        strCondition = GetSqlCondition("Database")
        ' The closing parenthesis ends the subquery only after the filter text is added, so the
        ' filters count toward the 3001 cap.
        strQuery = strQuery + strCondition + ")"

        cmdQuery2 = New OleDbCommand(strQuery, g_cnAnalog)
        rdrQuery2 = cmdQuery2.ExecuteReader
        rdrQuery2.Read()
        ' A Count(*) query always returns exactly one row, so reading once without checking the
        ' result is enough here.
        iRowCount = rdrQuery2("RowCount")
        rdrQuery2.Close()

        ' Over the limit, the user is warned and the cursor is reset before leaving, and the grid
        ' keeps its earlier content.
        If iRowCount > 3000 Then
            MsgBox(LoadLangString("9039") + Space(6) + vbCrLf + LoadLangString("9040"), _
                MsgBoxStyle.Exclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        strFirstPart = ""
        strSecondPart = ""
        strQuery = "Select * From Main "
        strFirstPart = "Where Date + Time Between '" + SqlText(cboDBYearFrom.Text) + "-" _
            + SqlText(cboDBMonthFrom.Text) + "-" + SqlText(cboDBDayFrom.Text) + "'+'" + SqlText(cboDBHourFrom.Text) _
            + ":" + SqlText(cboDBMinFrom.Text) + ":00' And '" + SqlText(cboDBYearTo.Text) + "-" + SqlText(cboDBMonthTo.Text) _
            + "-" + SqlText(cboDBDayTo.Text) + "'+'" + SqlText(cboDBHourTo.Text) + ":" + SqlText(cboDBMinTo.Text) _
            + ":59' "
        strQuery = strQuery + strFirstPart
        ' GetSqlCondition is called again, but the combos cannot change in between, so it gives
        ' the same text used in the count.
        strCondition = GetSqlCondition("Database")
        strQuery = strQuery + strCondition

        ' Newest rows come first. Protocol and ID break ties between rows with the same date and
        ' time, which gives a fixed order the grid then keeps.
        strQuery = strQuery + " Order By [Date] Desc, [Time] Desc, Protocol Desc, ID"

        QuerySysInfo(strQuery)

        ' Sorting is turned off on every column after loading, so clicking a header cannot reorder
        ' rows away from the SQL order.
        For i = 0 To GridDatabase.ColumnCount - 1
            GridDatabase.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i

        ' Passing 0 to the Win32 LockWindowUpdate releases any window whose drawing was locked, so
        ' the grid repaints.
        LockWindowUpdate(0)
        GridDatabase.Focus()

        Me.Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(LoadLangString("0512") + Space(10), MsgBoxStyle.OkOnly, "DRADETO")
    End Sub

    ''' <summary>
    ''' Counts the rows the current range and filters match and asks the user to confirm. It deletes
    ''' only on Yes, then reruns the query handler to refresh the grid.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim cmdDelete As OleDbCommand
        Dim rdrDelete As OleDbDataReader
        Dim strCondition As String
        Dim iRowCount As Integer
        Dim strQueryCount As String
        Dim strQueryDelete As String

        If m_flgExportingToExcel = True Then Exit Sub

        ' Uses the same range text as cmdQuery_Click, but without a Top cap, so the confirmation
        ' shows the true number of rows that will be deleted.
        strQueryCount = "Select Count(*) From Main A Where Date + Time Between '" _
            + SqlText(cboDBYearFrom.Text) + "-" + SqlText(cboDBMonthFrom.Text) + "-" + SqlText(cboDBDayFrom.Text) _
            + "'+'" + SqlText(cboDBHourFrom.Text) + ":" + SqlText(cboDBMinFrom.Text) + ":00' And '" _
            + SqlText(cboDBYearTo.Text) + "-" + SqlText(cboDBMonthTo.Text) + "-" + SqlText(cboDBDayTo.Text) + "'+'" _
            + SqlText(cboDBHourTo.Text) + ":" + SqlText(cboDBMinTo.Text) + ":59' "
        strCondition = GetSqlCondition("Database")
        strQueryCount = strQueryCount + strCondition

        cmdDelete = New OleDbCommand(strQueryCount, g_cnAnalog)
        rdrDelete = cmdDelete.ExecuteReader
        rdrDelete.Read()
        ' iRowCount first holds the message box answer (Yes or No), not a row count. It is reused
        ' below for the number of deleted rows, which is not read afterwards.
        iRowCount = MsgBox(LoadLangString("9041") & " " & rdrDelete(0) & " " _
            & LoadLangString("9042") & Space(6) & vbCrLf & LoadLangString("9009"), _
            MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "DRADETO")
        ' The reader must be closed before ExecuteNonQuery runs on the same connection, because an
        ' OleDb connection with an open data reader cannot run another command.
        rdrDelete.Close()

        If iRowCount = vbNo Then Exit Sub

        ' The delete reuses strCondition from the count, so it removes exactly the rows the user
        ' was shown.
        strQueryDelete = "Delete From Main A Where Date + Time Between '" + SqlText(cboDBYearFrom.Text) _
            + "-" + SqlText(cboDBMonthFrom.Text) + "-" + SqlText(cboDBDayFrom.Text) + "'+'" + SqlText(cboDBHourFrom.Text) _
            + ":" + SqlText(cboDBMinFrom.Text) + ":00' And '" + SqlText(cboDBYearTo.Text) + "-" + SqlText(cboDBMonthTo.Text) _
            + "-" + SqlText(cboDBDayTo.Text) + "'+'" + SqlText(cboDBHourTo.Text) + ":" + SqlText(cboDBMinTo.Text) _
            + ":59' " + strCondition

        m_Command = New OleDbCommand(strQueryDelete, g_cnAnalog)
        iRowCount = m_Command.ExecuteNonQuery

        ' The refresh goes through the same limit check, so if more than 3000 rows remain, the
        ' user sees the too-many-rows warning instead of a reloaded grid.
        cmdQuery_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal. For example,
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        SqlText = Replace(sValue, "'", "''")
    End Function

    ''' <summary>
    ''' Builds extra filter text from either the Database combos or the HistTrend combos. A combo
    ''' showing "*" adds nothing. Any other value adds "And column='value' ", which only works when
    ''' appended after a Where clause. If all combos are "*", or sType is neither name, the result
    ''' is an empty string.
    ''' </summary>
    Private Function GetSqlCondition(ByVal sType As String) As String
        Dim strSql As String = ""

        If sType = "Database" Then
            If Not cboDBCOM.Text = "*" Then strSql = strSql + "And COM='" + SqlText(cboDBCOM.Text) + "' "
            If Not cboDBSNum.Text = "*" Then strSql = strSql + "And SNum='" + SqlText(cboDBSNum.Text) + "' "
            If Not cboDBFirmware.Text = "*" Then strSql = strSql + "And Firmware='" + SqlText(cboDBFirmware.Text) + "' "
            If Not cboDBID.Text = "*" Then strSql = strSql + "And ID='" + SqlText(cboDBID.Text) + "' "
            ' Module is bracketed, which keeps the column name from being read as a keyword.
            If Not cboDBModule.Text = "*" Then strSql = strSql + "And [Module]='" + SqlText(cboDBModule.Text) + "' "
            If Not cboDBStatus.Text = "*" Then strSql = strSql + "And Status='" + SqlText(cboDBStatus.Text) + "' "
            If Not cboDBSettings.Text = "*" Then strSql = strSql + "And Settings='" + SqlText(cboDBSettings.Text) + "' "
            If Not cboDBProtocol.Text = "*" Then strSql = strSql + "And Protocol='" + SqlText(cboDBProtocol.Text) + "' "
        ElseIf sType = "HistTrend" Then
            If Not cboCOM.Text = "*" Then strSql = strSql + "And COM='" + SqlText(cboCOM.Text) + "' "
            If Not cboSNum.Text = "*" Then strSql = strSql + "And SNum='" + SqlText(cboSNum.Text) + "' "
            If Not cboFirmware.Text = "*" Then strSql = strSql + "And Firmware='" + SqlText(cboFirmware.Text) + "' "
            If Not cboID.Text = "*" Then strSql = strSql + "And ID='" + SqlText(cboID.Text) + "' "
            If Not cboModule.Text = "*" Then strSql = strSql + "And [Module]='" + SqlText(cboModule.Text) + "' "
            If Not cboStatus.Text = "*" Then strSql = strSql + "And Status='" + SqlText(cboStatus.Text) + "' "
            If Not cboSettings.Text = "*" Then strSql = strSql + "And Settings='" + SqlText(cboSettings.Text) + "' "
            If Not cboProtocol.Text = "*" Then strSql = strSql + "And Protocol='" + SqlText(cboProtocol.Text) + "' "
        End If

        GetSqlCondition = strSql
    End Function

    ''' <summary>
    ''' Swallowing the Delete key, together with the KeyPress handler below, stops the user from
    ''' editing the text, so the combo's value can only come from its list. The same pair is
    ''' repeated for each range and filter combo.
    ''' </summary>
    Private Sub cboDBYearFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub

    Private Sub cboDBYearFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearFrom.KeyPress
        ' Assigning an empty string to the Char KeyChar stores the null character, so no typed
        ' character reaches the box.
        e.KeyChar = ""
    End Sub

    Private Sub cboDBMonthFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBMinFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinFrom.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBHourTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBMinTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinTo.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBCOM.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBCOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBCOM.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSNum.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSNum.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBSNum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSNum.TextChanged
        If m_flgInitializing Then Exit Sub
    End Sub

    Private Sub cboDBFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBFirmware_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBFirmware.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBID.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBID.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBModule_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBModule.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBModule_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBModule.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboDBStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBStatus.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBStatus.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Saves the value shown before a new choice is made, so Timer1_Tick can put it back after
    ''' "Others" is picked.
    ''' </summary>
    Private Sub cboDBSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.Click
        f_sPreSettings = cboDBSettings.Text
    End Sub
    Private Sub cboDBSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSettings.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSettings.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Choosing "Others" does not open the dialog here. It records which combo asked and starts
    ''' Timer1, which opens the dialog later. Changes made during initializing or right after
    ''' loading are ignored, so filling the list does not open the dialog.
    ''' </summary>
    Private Sub cboDBSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.SelectedIndexChanged
        If m_flgInitializing Then Exit Sub
        If m_flgJustLoaded Then Exit Sub

        ' The text "Others" is compared exactly, so the list item must match this spelling.
        If cboDBSettings.Text = "Others" Then
            g_strForSettings = "Database"
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub cboDBProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBProtocol.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Opens the settings dialog on the second tick after Timer1 is enabled. A tick with flgTimer
    ''' False only sets it to True; the next tick stops the timer, clears the flag, puts back the
    ''' saved settings value and shows frmSettings modally.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If flgTimer Then
            Timer1.Enabled = False
            flgTimer = False

            If g_strForSettings = "Database" Then
                ' The combo gets back its earlier value, so "Others" does not stay selected once
                ' the dialog closes.
                cboDBSettings.Text = f_sPreSettings
            Else
                cboSettings.Text = f_sPreSettings
            End If

            ' frmSettings is told which form opened it before ShowDialog runs.
            frmSettings.f_sFormName = Me.Name
            frmSettings.ShowDialog()
        Else
            flgTimer = True
        End If
    End Sub

    ''' <summary>
    ''' Prepares the progress bar and locks out other actions, then hands ExportToExcelAction to a
    ''' thread-pool thread with the state value 1.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Dim WorkItemDelegate As System.Threading.WaitCallback

        If m_flgExportingToExcel = True Then Exit Sub

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' The bar's maximum is the grid's row count, so the export can advance it once per row.
        ProgressBar1.Maximum = GridDatabase.RowCount
        ' The flag is set before the work is queued, so a second click arriving now finds it set
        ' and leaves.
        m_flgExportingToExcel = True

        frmTree.TreeView1.Enabled = False

        WorkItemDelegate = AddressOf ExportToExcelAction
        ' QueueUserWorkItem returns at once, so the lines after it run right away, while the
        ' export may still be running.
        System.Threading.ThreadPool.QueueUserWorkItem(WorkItemDelegate, 1)

        ProgressBar1.Visible = False
        frmTree.TreeView1.Enabled = True
        Status2.Text = ""

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
End Class
