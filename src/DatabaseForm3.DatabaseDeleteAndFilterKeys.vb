' Manages the database tab of this form: deleting the records picked out by the date-time range
' and filter combo boxes, building the filter text shared with the historical-trend tab, stopping
' the user from typing into those combo boxes, opening the settings dialog through Timer1, and
' exporting the grid to Excel. The delete path counts the matching rows, asks for confirmation,
' deletes with the same WHERE text, then re-runs the query to refresh the grid. The export runs
' ExportToExcelHandler on a thread-pool thread while the UI thread polls m_iRowCount and
' m_flgExportingToExcel. The delete handler also checks m_flgExportingToExcel and does nothing
' while it is set. Choosing "Others" in the settings combo leaves f_sPreSettings, g_strForSettings
' and flgTimer for Timer1_Tick to use.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the string one character at a time using 1-based Mid and keeps every character that is
    ''' not a space, so "A B C" becomes "ABC" and an empty string comes back empty; tabs and other
    ''' whitespace are kept.
    ''' </summary>
    Private Function EliminateSpace(ByVal sPass As String) As String
        Dim sTemp As String
        Dim iLen As Integer
        Dim i As Integer

        iLen = Len(sPass)
        sTemp = ""
        For i = 1 To iLen
            If Mid(sPass, i, 1) <> " " Then sTemp += Mid(sPass, i, 1)
        Next

        Return sTemp
    End Function
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim iTemp As Integer
        Dim sSqlCon As String
        Dim sSqlCon1 As String
        Dim sSql As String
        Dim Command As OleDb.OleDbCommand
        Dim Reader As OleDb.OleDbDataReader

        ' Without a controller there is nothing to delete against, so the user gets an error
        ' message that includes the database file name, and nothing is run.
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If

        ' Does nothing while an Excel export is running; cmdExcel_Click sets this flag and waits
        ' until it is False again.
        If m_flgExportingToExcel = True Then
            Exit Sub
        End If

        ' The count query and the delete below use the same WHERE text, so the number in the
        ' confirmation matches the rows removed. For From 2020-05-03 08:15 and To 2020-05-03
        ' 09:30, the bounds are '2020-05-03'+'08:15:00' and '2020-05-03'+'09:30:59', so the whole
        ' last minute is included. Every quote in a combo value is doubled so it stays inside its
        ' literal.
        sSqlCon = "Select Count(*) " & _
                  "From Main " & _
                  "A Where Date + Time Between '" & Replace(cboDBYearFrom.Text, "'", "''") & "-" & Replace(cboDBMonthFrom.Text, "'", "''") & "-" & _
                  Replace(cboDBDayFrom.Text, "'", "''") & "'+" & "'" & Replace(cboDBHourFrom.Text, "'", "''") & ":" & Replace(cboDBMinFrom.Text, "'", "''") & ":00'" & _
                  " And " & "'" & Replace(cboDBYearTo.Text, "'", "''") & "-" & Replace(cboDBMonthTo.Text, "'", "''") & "-" & Replace(cboDBDayTo.Text, "'", "''") & "'+" & _
                  "'" & Replace(cboDBHourTo.Text, "'", "''") & ":" & Replace(cboDBMinTo.Text, "'", "''") & ":59'" & _
                  " And " & "A.SNum='" & Replace(cboDBSNum.Text, "'", "''") & "' "
        ' The extra filter clauses are built once and added to both queries, so the count and the
        ' delete cannot differ.
        sSqlCon1 = GetSqlCondition("Database")
        sSqlCon += sSqlCon1

        Command = New OleDb.OleDbCommand(sSqlCon, g_cnControl)
        Reader = Command.ExecuteReader
        ' A COUNT(*) query returns a single row, and its first column is the number shown in the
        ' prompt.
        Reader.Read()
        iTemp = MsgBox(LoadLangString("9041") & " " & Reader(0) & " " & LoadLangString("9042") & _
                       Space(6) & vbNewLine & LoadLangString("9009"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ATC")

        ' The reader is closed before the delete command runs on the same connection g_cnControl.
        Reader.Close()
        Command.Dispose()

        ' Answering No leaves the table untouched.
        If iTemp = vbNo Then Exit Sub

        sSql = "Delete From Main " & _
               "A Where Date + Time Between '" & Replace(cboDBYearFrom.Text, "'", "''") & "-" & Replace(cboDBMonthFrom.Text, "'", "''") & "-" & _
               Replace(cboDBDayFrom.Text, "'", "''") & "'+" & "'" & Replace(cboDBHourFrom.Text, "'", "''") & ":" & Replace(cboDBMinFrom.Text, "'", "''") & ":00'" & _
               " And " & "'" & Replace(cboDBYearTo.Text, "'", "''") & "-" & Replace(cboDBMonthTo.Text, "'", "''") & "-" & Replace(cboDBDayTo.Text, "'", "''") & "'+" & _
               "'" & Replace(cboDBHourTo.Text, "'", "''") & ":" & Replace(cboDBMinTo.Text, "'", "''") & ":59'" & _
               " And " & "A.SNum='" & Replace(cboDBSNum.Text, "'", "''") & "' "
        sSql += sSqlCon1

        m_Command = New OleDb.OleDbCommand(sSql, g_cnControl)
        iTemp = m_Command.ExecuteNonQuery

        ' Re-runs the query handler so the grid shows what is left after the delete.
        cmdQuery_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Returns the filter clauses for the tab named by sType: "Database" reads the cboDB* boxes and
    ''' "HistTrend" reads the matching boxes on the other tab. Any other value returns "". A box set
    ''' to "*" adds no filter. Each clause starts with "And " and ends with a space, so the result
    ''' can be added straight after an existing WHERE condition. For example, COM set to COM3 with
    ''' every other box at "*" gives "And A.COM='COM3' ".
    ''' </summary>
    Private Function GetSqlCondition(ByVal sType As String) As String
        Dim sSqlCon As String

        sSqlCon = ""

        Select Case sType
            Case "Database"
                If cboDBCOM.Text <> "*" Then sSqlCon += "And A.COM='" & Replace(cboDBCOM.Text, "'", "''") & "' "
                If cboDBSNum.Text <> "*" Then sSqlCon += "And A.SNum='" & Replace(cboDBSNum.Text, "'", "''") & "' "
                If cboDBFirmware.Text <> "*" Then sSqlCon += "And Firmware='" & Replace(cboDBFirmware.Text, "'", "''") & "' "
                If cboDBID.Text <> "*" Then sSqlCon += "And ID='" & Replace(cboDBID.Text, "'", "''") & "' "
                If cboDBStatus.Text <> "*" Then sSqlCon += "And Status='" & Replace(cboDBStatus.Text, "'", "''") & "' "
                If cboDBSettings.Text <> "*" Then sSqlCon += "And Settings='" & Replace(cboDBSettings.Text, "'", "''") & "' "
                If cboDBProtocol.Text <> "*" Then sSqlCon += "And Protocol='" & Replace(cboDBProtocol.Text, "'", "''") & "' "
            Case "HistTrend"
                If cboCOM.Text <> "*" Then sSqlCon += "And A.COM='" & Replace(cboCOM.Text, "'", "''") & "' "
                If cboSNum.Text <> "*" Then sSqlCon += "And A.SNum='" & Replace(cboSNum.Text, "'", "''") & "' "
                If cboFirmware.Text <> "*" Then sSqlCon += "And Firmware='" & Replace(cboFirmware.Text, "'", "''") & "' "
                If cboID.Text <> "*" Then sSqlCon += "And ID='" & Replace(cboID.Text, "'", "''") & "' "
                If cboStatus.Text <> "*" Then sSqlCon += "And Status='" & Replace(cboStatus.Text, "'", "''") & "' "
                If cboSettings.Text <> "*" Then sSqlCon += "And Settings='" & Replace(cboSettings.Text, "'", "''") & "' "
                If cboProtocol.Text <> "*" Then sSqlCon += "And Protocol='" & Replace(cboProtocol.Text, "'", "''") & "' "
        End Select

        Return sSqlCon
    End Function
    ''' <summary>
    ''' This KeyDown/KeyPress pair is repeated for every combo box below. KeyDown marks Delete as
    ''' handled and KeyPress blanks every typed character, so the text can only change by choosing
    ''' an item from the list.
    ''' </summary>
    Private Sub cboDBYearFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBYearFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearFrom.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBMonthFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMonthFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthFrom.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBDayFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBDayFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayFrom.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBYearTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBYearTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearTo.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBMonthTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMonthTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthTo.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBDayTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBDayTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayTo.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBHourFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBHourFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourFrom.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBMinFrom_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinFrom.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMinFrom_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinFrom.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBHourTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBHourTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourTo.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBMinTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBMinTo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinTo.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBCOM_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBCOM.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBCOM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBCOM.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBSNum_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSNum.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBSNum_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSNum.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Any change of serial number calls ResetCategory, except while the form is still setting its
    ''' controls up.
    ''' </summary>
    Private Sub cboDBSNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSNum.TextChanged
        If m_flgInitializing = True Then Exit Sub

        ResetCategory()
    End Sub
    Private Sub cboDBFirmware_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBFirmware_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBFirmware.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBID.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBID.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub cboDBStatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBStatus.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBStatus_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBStatus.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Saves the text shown before the user picks a new item, so Timer1_Tick can put it back if
    ''' "Others" is chosen.
    ''' </summary>
    Private Sub cboDBSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSettings.Click
        f_sPreSettings = cboDBSettings.Text
    End Sub
    Private Sub cboDBSettings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSettings.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBSettings_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSettings.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Skipped during setup and right after loading, so only a user's choice of "Others" opens the
    ''' settings dialog.
    ''' </summary>
    Private Sub cboDBSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSettings.SelectedIndexChanged
        If m_flgInitializing = True Then Exit Sub

        If m_flgJustLoaded = True Then Exit Sub

        ' The dialog is not opened here but through Timer1. g_strForSettings tells the tick
        ' handler which tab's combo box to restore.
        If cboDBSettings.Text = "Others" Then
            g_strForSettings = "Database"
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub cboDBProtocol_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboDBProtocol_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBProtocol.KeyPress
        e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Ticks alternate on flgTimer: a tick that finds it False only sets it True, and the next tick
    ''' stops the timer, clears the flag and does the work. So the dialog opens one tick later than
    ''' the first.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If flgTimer = True Then
            Timer1.Enabled = False
            flgTimer = False
            If g_strForSettings = "Database" Then
                ' Puts back the item shown before "Others" was picked, so "Others" is not left
                ' behind as the filter value.
                cboDBSettings.Text = f_sPreSettings
            Else
                cboSettings.Text = f_sPreSettings
            End If
            ' Passes this form's name to frmSettings before showing it modally.
            frmSettings.f_sFormName = Name
            frmSettings.ShowDialog()
        Else
            flgTimer = True
        End If
    End Sub
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        If m_flgExportingToExcel = True Then Exit Sub

        Cursor = Cursors.WaitCursor

        ' The poll loop below copies m_iRowCount into the progress bar, so it is reset before the
        ' worker starts.
        m_iRowCount = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ProgressBar1.Maximum = GridDatabase.RowCount

        ' Set before the worker is queued; the wait loop below ends only when this flag is False
        ' again, and cmdDelete_Click is ignored until then.
        m_flgExportingToExcel = True
        ' The tree is disabled for the length of the export and enabled again afterwards.
        frmTree.TreeView1.Enabled = False

        ' Runs ExportToExcelHandler on a thread-pool thread with state 1, while this thread keeps
        ' the UI running.
        Call System.Threading.ThreadPool.QueueUserWorkItem(AddressOf ExportToExcelHandler, 1)
        ' With no rows the Maximum is 0 and the percentage below would divide by zero, so the wait
        ' loop is skipped and the UI is restored at once.
        If GridDatabase.RowCount <= 0 Then
        Else
            ' DoEvents keeps the form painting and answering input while it polls. For 250 rows
            ' with m_iRowCount at 100, the status reads (100*100)\250 = 40%.
            Do
                System.Windows.Forms.Application.DoEvents()
                If ProgressBar1.Value < ProgressBar1.Maximum Then ProgressBar1.Value = m_iRowCount
                Status2.Text = "Exporting data to Excel : " & ((ProgressBar1.Value * 100) \ ProgressBar1.Maximum) & "%"
            Loop Until m_flgExportingToExcel = False
        End If

        ' Puts the progress bar, the tree, the status text and the cursor back as they were before
        ' the export.
        ProgressBar1.Visible = False
        frmTree.TreeView1.Enabled = True
        Status2.Text = ""

        Cursor = Cursors.Default
    End Sub
End Class
