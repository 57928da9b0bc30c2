' Deletes and exports database records on the form and restricts how its filter combo boxes can be
' edited. cmdDelete_Click builds a date-range WHERE clause from the From/To combo boxes and
' appends the column filters from GetSqlCondition. It counts the matching rows and asks for
' confirmation before it runs the matching DELETE and refreshes the grid through cmdQuery_Click.
' Choosing "Others" in a Settings combo starts Timer1, which restores the previous selection and
' then opens frmSettings. cmdExcel_Click hands the export to a thread-pool worker and polls shared
' fields for progress, and m_flgExportingToExcel blocks a second export or a delete while it runs.
Imports Microsoft.Office.Interop

Imports System.Threading
Imports System.Management
Imports System.Security.Cryptography

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while an Excel export runs; the export loop polls it and keeps going until it turns
    ''' False, and cmdDelete_Click and cmdExcel_Click exit early while it is True.
    ''' </summary>
    Private m_flgExportingToExcel As Boolean
    ''' <summary>
    ''' While True, selecting "Others" in cboDBSettings does not start the Settings dialog.
    ''' </summary>
    Private m_flgJustLoaded As Boolean
    ''' <summary>
    ''' Makes Timer1 act only on every second tick: the first tick sets it and the next one clears
    ''' it and opens the dialog.
    ''' </summary>
    Private flgTimer As Boolean
    ''' <summary>
    ''' Settings text captured when the combo is clicked, written back by Timer1_Tick so that
    ''' "Others" does not stay selected.
    ''' </summary>
    Public f_sPreSettings As String

    ''' <summary>
    ''' Removes only the plain space character, walking the 1-based string with Mid; tabs and other
    ''' whitespace are kept, e.g. "A B C" gives "ABC" and an empty string gives "".
    ''' </summary>
    Private Function EliminateSpace(ByVal sPass As String) As String
        Dim iLen As Integer
        Dim sTmp As String
        Dim i As Integer
        iLen = Len(sPass)
        sTmp = ""
        For i = 1 To iLen Step 1
            If Mid(sPass, i, 1) <> " " Then
                sTmp = sTmp & Mid(sPass, i, 1)
            End If
        Next i
        Return (sTmp)
    End Function

    ''' <summary>
    ''' Doubles each single quote so a combo value stays inside its '...' SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlQuote(ByVal sText As String) As String
        Return Replace(sText, "'", "''")
    End Function

    ''' <summary>
    ''' Deletes the rows selected by the current date range and filters after showing their count,
    ''' and then re-queries so that the grid reflects the deletion.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim i As Integer
        Dim Command As OleDb.OleDbCommand
        Dim DBGridReader As OleDb.OleDbDataReader
        Dim SqlConditionstr, SqlExcuteStr, SqlExcuteStr1 As String

        ' Without a found controller it only reports the database file name and touches nothing.
        If g_flgARControllerFound = False Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If
        ' An export running on another thread still reads the grid, so a delete is refused until
        ' the export finishes.
        If m_flgExportingToExcel = True Then
            Exit Sub
        End If

        ' Date + Time is compared as text against 'Y-M-D'+'H:M:00' through 'Y-M-D'+'H:M:59', so
        ' the end minute counts in full; for example 10:05 to 10:30 covers 10:05:00 through
        ' 10:30:59.
        SqlExcuteStr = "Select Count(*) From Main A Where Date + Time Between '" & SqlQuote(cboDBYearFrom.Text) & "-" & SqlQuote(cboDBMonthFrom.Text) & "-" & SqlQuote(cboDBDayFrom.Text) & _
               "'+'" & SqlQuote(cboDBHourFrom.Text) & ":" & SqlQuote(cboDBMinFrom.Text) & ":" & "00' And '" & SqlQuote(cboDBYearTo.Text) & "-" & SqlQuote(cboDBMonthTo.Text) & "-" & SqlQuote(cboDBDayTo.Text) & _
               "'+'" & SqlQuote(cboDBHourTo.Text) & ":" & SqlQuote(cboDBMinTo.Text) & ":" & "59' And A.SNum='" & SqlQuote(cboDBSNum.Text) & "' "
        ' The same condition string is reused for the DELETE below, so the confirmed count and the
        ' deleted rows come from identical filters.
        SqlConditionstr = GetSqlCondition("Database")
        SqlExcuteStr = SqlExcuteStr & SqlConditionstr
        Command = New OleDb.OleDbCommand(SqlExcuteStr, g_cnControl)
        ' The count reader is closed before the delete runs on the same connection.
        DBGridReader = Command.ExecuteReader()

        DBGridReader.Read()
        ' The prompt shows the count from the first column of the single row returned by Count(*).
        i = MsgBox(LoadLangString("9041") & " " & DBGridReader(0) & " " & LoadLangString("9042") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATC")
        DBGridReader.Close()
        If i = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The WHERE clause is built exactly like the count query; any change to one must be made
        ' to the other, or the confirmed count will not match what is deleted.
        SqlExcuteStr1 = "Delete From Main A Where Date + Time Between '" & SqlQuote(cboDBYearFrom.Text) & "-" & SqlQuote(cboDBMonthFrom.Text) & "-" & SqlQuote(cboDBDayFrom.Text) & _
               "'+'" & SqlQuote(cboDBHourFrom.Text) & ":" & SqlQuote(cboDBMinFrom.Text) & ":" & "00' And '" & SqlQuote(cboDBYearTo.Text) & "-" & SqlQuote(cboDBMonthTo.Text) & "-" & SqlQuote(cboDBDayTo.Text) & _
               "'+'" & SqlQuote(cboDBHourTo.Text) & ":" & SqlQuote(cboDBMinTo.Text) & ":" & "59' And A.SNum='" & SqlQuote(cboDBSNum.Text) & "' "
        SqlExcuteStr1 = SqlExcuteStr1 & SqlConditionstr
        'do delete 
        m_Command = New OleDb.OleDbCommand(SqlExcuteStr1, g_cnControl)
        ' The affected-row count overwrites i and is not used afterwards.
        i = m_Command.ExecuteNonQuery()

        ' Reuses the query button's handler to reload the grid with the same filters.
        cmdQuery_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Builds extra filter clauses, each starting with "And" so they can follow an existing WHERE;
    ''' "*" in a combo means no filter for that column, and an sType other than "Database" or
    ''' "HistTrend" returns "".
    ''' </summary>
    Private Function GetSqlCondition(ByVal sType As String) As String
        Dim SqlConditionstr As String

        SqlConditionstr = ""
        If sType = "Database" Then
            ' Example: COM "COM3" with every other combo "*" yields "And A.COM='COM3' ".
            If Not cboDBCOM.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And A.COM='" & SqlQuote(cboDBCOM.Text) & "' "
            End If
            If Not cboDBSNum.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And A.SNum='" & SqlQuote(cboDBSNum.Text) & "' "
            End If
            If Not cboDBFirmware.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Firmware='" & SqlQuote(cboDBFirmware.Text) & "' "
            End If
            If Not cboDBID.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And ID='" & SqlQuote(cboDBID.Text) & "' "
            End If
            If Not cboDBStatus.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Status='" & SqlQuote(cboDBStatus.Text) & "' "
            End If
            If Not cboDBSettings.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Settings='" & SqlQuote(cboDBSettings.Text) & "' "
            End If
            If Not cboDBProtocol.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Protocol='" & SqlQuote(cboDBProtocol.Text) & "' "
            End If
        ElseIf sType = "HistTrend" Then
            If Not cboCOM.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And A.COM='" & SqlQuote(cboCOM.Text) & "' "
            End If
            If Not cboSNum.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And A.SNum='" & SqlQuote(cboSNum.Text) & "' "
            End If
            If Not cboFirmware.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Firmware='" & SqlQuote(cboFirmware.Text) & "' "
            End If
            If Not cboID.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And ID='" & SqlQuote(cboID.Text) & "' "
            End If
            If Not cboStatus.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Status='" & SqlQuote(cboStatus.Text) & "' "
            End If
            If Not cboSettings.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Settings='" & SqlQuote(cboSettings.Text) & "' "
            End If
            If Not cboProtocol.Text = "*" Then
                SqlConditionstr = SqlConditionstr & "And Protocol='" & SqlQuote(cboProtocol.Text) & "' "
            End If
        End If
        Return (SqlConditionstr)
    End Function

    ''' <summary>
    ''' Dropping Delete here and every typed character in the KeyPress handler below makes the combo
    ''' selection-only; each filter combo below repeats this pair.
    ''' </summary>
    Private Sub cboDBYearFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBYearFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearFrom.KeyPress
        ' A KeyChar of zero makes the combo box discard the typed character.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBMonthFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthFrom.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayFrom.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearTo.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthTo.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayTo.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourFrom.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBMinFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinFrom.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinFrom.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBHourTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourTo.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBMinTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinTo.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinTo.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBCOM.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBCOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBCOM.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSNum.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSNum.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Text changes made during form initialization are ignored, so ResetCategory runs only for
    ''' changes after setup.
    ''' </summary>
    Private Sub cboDBSNum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSNum.TextChanged
        If m_flgInitializing = True Then
            Exit Sub
        End If

        ResetCategory()
    End Sub

    Private Sub cboDBFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBFirmware.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBFirmware_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBFirmware.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBID.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBID.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cboDBStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBStatus.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBStatus.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Remembers the value shown before the user opens the list, so Timer1_Tick can put it back if
    ''' "Others" is picked.
    ''' </summary>
    Private Sub cboDBSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.Click
        f_sPreSettings = cboDBSettings.Text
    End Sub

    Private Sub cboDBSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSettings.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSettings.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' Picking "Others" opens the Settings dialog through Timer1 rather than directly, so the
    ''' dialog is shown after this selection event has returned.
    ''' </summary>
    Private Sub cboDBSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDBSettings.SelectedIndexChanged
        If m_flgInitializing = True Then
            Exit Sub
        End If

        If m_flgJustLoaded = True Then
            Exit Sub
        End If

        If cboDBSettings.Text = "Others" Then
            ' Tells Timer1_Tick which combo box to restore: the Database one, or cboSettings
            ' otherwise.
            g_strForSettings = "Database"
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub cboDBProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBProtocol.KeyDown
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBProtocol.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' The first tick after enabling only sets flgTimer; the second disables the timer, restores
    ''' the remembered Settings text and opens frmSettings modally, so at least one full interval
    ''' passes before the dialog appears.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If flgTimer = True Then
            ' to disable it
            Timer1.Enabled = False
            flgTimer = False
            If g_strForSettings = "Database" Then
                cboDBSettings.Text = f_sPreSettings

            Else
                cboSettings.Text = f_sPreSettings
            End If

            ' Passes this form's name so that frmSettings knows which form opened it.
            frmSettings.f_sFormName = Me.Name
            Call frmSettings.ShowDialog()

        Else
            flgTimer = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the export on a thread-pool worker while this handler pumps messages and mirrors
    ''' m_iRowCount, which the export updates, into the progress bar until m_flgExportingToExcel
    ''' turns False.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        If m_flgExportingToExcel = True Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        m_iRowCount = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' The bar's maximum is the grid's row count, so progress is measured in exported rows.
        ProgressBar1.Maximum = GridDatabase.RowCount

        ' The flag is set before the worker is queued, so the polling loop cannot see a False left
        ' over from an earlier export.
        m_flgExportingToExcel = True
        ' The tree stays disabled while DoEvents keeps the form responsive during the export.
        frmTree.TreeView1.Enabled = False
        ThreadPool.QueueUserWorkItem(AddressOf ExportToExcelClicked, 1)
        ' With zero rows the loop is skipped, which also avoids dividing by a Maximum of 0 in the
        ' percentage.
        If GridDatabase.RowCount > 0 Then
            Do
                ' DoEvents lets clicks reach this form during the loop, which is why the export
                ' and delete handlers check m_flgExportingToExcel.
                Application.DoEvents()
                ' Once the bar reaches Maximum it is no longer updated.
                If ProgressBar1.Value < ProgressBar1.Maximum Then
                    ProgressBar1.Value = m_iRowCount
                End If
                ' Integer percentage, e.g. 37 of 150 rows gives 3700 \ 150 = 24%.
                Status2.Text = "Exporting data to Excel : " & CStr(ProgressBar1.Value * 100 \ ProgressBar1.Maximum) & "%"
            Loop While m_flgExportingToExcel = True
        End If
        ' Restores the UI state that was changed before the worker was queued.
        ProgressBar1.Visible = False
        frmTree.TreeView1.Enabled = True
        Status2.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

End Class
