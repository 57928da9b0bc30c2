' Deletes records from the Main table, builds SQL filter clauses from two sets of filter combo
' boxes, stops typing in the database-tab combos, and runs an Excel export with a progress bar.
' Deleting runs in two steps: a Count(*) query, a Yes/No confirmation showing that count, then a
' Delete with the same WHERE text, followed by a requery through cmdQuery_Click. Picking "Others"
' in the settings combo does not open frmSettings at once; it sets g_strForSettings and arms
' Timer1, whose second tick restores the earlier settings text and shows the dialog. The export
' queues HandleExportToExcel on a thread-pool thread, then pumps UI messages and copies
' m_iRowCount into the progress bar until m_flgExportingToExcel turns False.
Option Strict Off
Option Explicit On

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set True when an export starts. While it is True, both cmdDelete_Click and a second
	''' cmdExcel_Click return at once, and the export's progress loop keeps running.
	''' </summary>
	Dim m_flgExportingToExcel As Boolean
    ''' <summary>
    ''' While True, cboDBSettings_SelectedIndexChanged ignores every change. Nothing in this class
    ''' part assigns it.
    ''' </summary>
    Dim m_flgJustLoaded As Boolean
    ''' <summary>
    ''' Settings combo text recorded on click, before a new item is chosen. Timer1_Tick writes it
    ''' back into the combo named by g_strForSettings before it opens frmSettings.
    ''' </summary>
    Public f_sPreSettings As String

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to these combos. The cboDB* combos feed the
    ''' "Database" branch of GetSqlCondition, and the combos without "DB" feed the "HistTrend"
    ''' branch.
    ''' </summary>
    Friend WithEvents cboDBConnect As System.Windows.Forms.ComboBox
    Friend WithEvents cboConnect As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBIP As System.Windows.Forms.ComboBox
    Friend WithEvents cboDBMode As System.Windows.Forms.ComboBox
    Friend WithEvents cboIP As System.Windows.Forms.ComboBox
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Builds a new string by walking the input one character at a time with 1-based Mid and
    ''' dropping each ASCII space, so "a b c" becomes "abc". Tabs and other whitespace are kept. An
    ''' empty input skips the loop and returns "".
    ''' </summary>
    Private Function EliminateSpace(ByVal sPass As String) As String
        Dim iLen As Integer
        Dim sPassKey As String
        Dim iIndex As Integer
        Dim sChar As String

        iLen = Len(sPass)
        sPassKey = ""

        For iIndex = 1 To iLen
            sChar = Mid(sPass, iIndex, 1)
            If sChar <> " " Then
                sPassKey = sPassKey & Mid(sPass, iIndex, 1)
            End If
        Next

        EliminateSpace = sPassKey
    End Function

    ''' <summary>
    ''' Doubles every single quote, so a value placed between quote literals stays one literal:
    ''' O'Neil becomes O''Neil. No other character is changed.
    ''' </summary>
    Private Function SqlEscape(ByVal sText As String) As String
        SqlEscape = Replace(sText, "'", "''")
    End Function

    ''' <summary>
    ''' The confirmation count and the delete are built from identical WHERE text. That way the
    ''' number the user confirms is the number of rows the same filter matches for the delete.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim iAns As Integer
        Dim iRows As Integer
        Dim oCommand As OleDb.OleDbCommand
        Dim oData As OleDb.OleDbDataReader
        Dim sSql As String
        Dim sCriteria As String
        Dim sTemp As String

        ' When no controller was found, shows message 9002 with the database file name and stops
        ' before any SQL is built.
        If Not g_flgARControllerFound Then
            MsgBox(LoadLangString("9002") & " " & f_sDatabaseFile & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End If

        ' The delete is ignored, with no message, while an export is in progress.
        If m_flgExportingToExcel Then
            Exit Sub
        End If

        ' The range bounds are text made by joining a date part "Y-M-D" and a time part "H:M" with
        ' '+'. The lower bound ends in ":00" and the upper in ":59", so the whole "to" minute is
        ' included. Every piece passes through SqlEscape before it is embedded.
        sCriteria = "Select Count(*) From Main A Where Date + Time Between '" & SqlEscape(cboDBYearFrom.Text) & _
            "-" & SqlEscape(cboDBMonthFrom.Text) & "-" & SqlEscape(cboDBDayFrom.Text) & "'+'" & SqlEscape(cboDBHourFrom.Text) & ":" & _
            SqlEscape(cboDBMinFrom.Text) & ":00' And '" & SqlEscape(cboDBYearTo.Text) & "-" & SqlEscape(cboDBMonthTo.Text) & "-" & _
            SqlEscape(cboDBDayTo.Text) & "'+'" & SqlEscape(cboDBHourTo.Text) & ":" & SqlEscape(cboDBMinTo.Text) & ":59' And A.SNum='" & _
            SqlEscape(cboDBSNum.Text) & "' "

        ' Clauses for the database-tab filters, each starting with "And", are appended after the
        ' range condition. The same string is reused for the delete below.
        sTemp = GetSqlCondition("Database")

        sSql = sCriteria & sTemp

        oCommand = New OleDb.OleDbCommand(sSql, g_cnControl)
        oData = oCommand.ExecuteReader

        ' Count(*) always yields exactly one row, so the result of Read is not checked before
        ' Item(0) is used.
        oData.Read()

        ' The count sits between language strings 9041 and 9042, and 9009 adds the question on a
        ' second line. Space(6) pads the text.
        iAns = MsgBox(LoadLangString("9041") & " " & oData.Item(0) & " " & LoadLangString("9042") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ATC")
        ' The reader is closed before the delete runs on the same g_cnControl connection.
        oData.Close()

        ' Answering No leaves the table and the grid unchanged.
        If iAns = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Same WHERE text as the count query above, with only the leading verb changed.
        sCriteria = "Delete From Main A Where Date + Time Between '" & SqlEscape(cboDBYearFrom.Text) & _
            "-" & SqlEscape(cboDBMonthFrom.Text) & "-" & SqlEscape(cboDBDayFrom.Text) & "'+'" & SqlEscape(cboDBHourFrom.Text) & ":" & _
            SqlEscape(cboDBMinFrom.Text) & ":00' And '" & SqlEscape(cboDBYearTo.Text) & "-" & SqlEscape(cboDBMonthTo.Text) & "-" & _
            SqlEscape(cboDBDayTo.Text) & "'+'" & SqlEscape(cboDBHourTo.Text) & ":" & SqlEscape(cboDBMinTo.Text) & ":59' And A.SNum='" & _
            SqlEscape(cboDBSNum.Text) & "' "

        sSql = sCriteria & sTemp

        ' The command is kept in the form-level m_Command field rather than in the local oCommand.
        m_Command = New OleDb.OleDbCommand(sSql, g_cnControl)
        iRows = m_Command.ExecuteNonQuery()

        ' Calls the query button's handler with the same sender and event args, so the grid is
        ' refreshed after the delete.
        cmdQuery_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Returns a chain of "And column='value' " clauses, one for each combo whose text is not "*".
    ''' "*" means that column is not filtered. Because the chain starts with "And", callers must
    ''' append it after an existing WHERE condition. Example: with cboDBCOM "COM3", cboDBID "7" and
    ''' every other combo "*", "Database" gives "And A.COM='COM3' And ID='7' ". Any sType other than
    ''' "Database" or "HistTrend" returns "".
    ''' </summary>
    Private Function GetSqlCondition(ByVal sType As String) As String
        Dim sTemp As String

        sTemp = ""

        If sType = "Database" Then
            If cboDBCOM.Text <> "*" Then
                sTemp = sTemp & "And A.COM='" & SqlEscape(cboDBCOM.Text) & "' "
            End If
            If cboDBSNum.Text <> "*" Then
                sTemp = sTemp & "And A.SNum='" & SqlEscape(cboDBSNum.Text) & "' "
            End If
            If cboDBFirmware.Text <> "*" Then
                sTemp = sTemp & "And Firmware='" & SqlEscape(cboDBFirmware.Text) & "' "
            End If
            If cboDBID.Text <> "*" Then
                sTemp = sTemp & "And ID='" & SqlEscape(cboDBID.Text) & "' "
            End If

            ' Status, Settings, Protocol, Connect, Mode and IP are written without the "A." alias
            ' that COM and SNum use.
            If cboDBStatus.Text <> "*" Then
                sTemp = sTemp & "And Status='" & SqlEscape(cboDBStatus.Text) & "' "
            End If
            If cboDBSettings.Text <> "*" Then
                sTemp = sTemp & "And Settings='" & SqlEscape(cboDBSettings.Text) & "' "
            End If
            If cboDBProtocol.Text <> "*" Then
                sTemp = sTemp & "And Protocol='" & SqlEscape(cboDBProtocol.Text) & "' "
            End If
            If cboDBConnect.Text <> "*" Then
                sTemp = sTemp & "And Connect='" & SqlEscape(cboDBConnect.Text) & "' "
            End If
            If cboDBMode.Text <> "*" Then
                sTemp = sTemp & "And Mode='" & SqlEscape(cboDBMode.Text) & "' "
            End If
            If cboDBIP.Text <> "*" Then
                sTemp = sTemp & "And IP='" & SqlEscape(cboDBIP.Text) & "' "
            End If
        ElseIf sType = "HistTrend" Then
            ' Same ten columns and the same order as the "Database" branch, read from the combos
            ' without "DB" in their names.
            If cboCOM.Text <> "*" Then
                sTemp = sTemp & "And A.COM='" & SqlEscape(cboCOM.Text) & "' "
            End If
            If cboSNum.Text <> "*" Then
                sTemp = sTemp & "And A.SNum='" & SqlEscape(cboSNum.Text) & "' "
            End If
            If cboFirmware.Text <> "*" Then
                sTemp = sTemp & "And Firmware='" & SqlEscape(cboFirmware.Text) & "' "
            End If
            If cboID.Text <> "*" Then
                sTemp = sTemp & "And ID='" & SqlEscape(cboID.Text) & "' "
            End If

            If cboStatus.Text <> "*" Then
                sTemp = sTemp & "And Status='" & SqlEscape(cboStatus.Text) & "' "
            End If
            If cboSettings.Text <> "*" Then
                sTemp = sTemp & "And Settings='" & SqlEscape(cboSettings.Text) & "' "
            End If
            If cboProtocol.Text <> "*" Then
                sTemp = sTemp & "And Protocol='" & SqlEscape(cboProtocol.Text) & "' "
            End If
            If cboConnect.Text <> "*" Then
                sTemp = sTemp & "And Connect='" & SqlEscape(cboConnect.Text) & "' "
            End If
            If cboMode.Text <> "*" Then
                sTemp = sTemp & "And Mode='" & SqlEscape(cboMode.Text) & "' "
            End If
            If cboIP.Text <> "*" Then
                sTemp = sTemp & "And IP='" & SqlEscape(cboIP.Text) & "' "
            End If
        End If

        GetSqlCondition = sTemp

    End Function

    ''' <summary>
    ''' Marks the Delete key as handled, so it does not clear the combo's text. Each database-tab
    ''' combo below has the same KeyDown and KeyPress pair.
    ''' </summary>
    Private Sub cboDBYearFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearFrom.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBYearFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearFrom.KeyPress
        ' Replaces every typed character with Chr(0), so keystrokes cannot edit the text. Together
        ' with the KeyDown handler, the combo's text changes only through list selection or code.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBMonthFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthFrom.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMonthFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBDayFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayFrom.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBDayFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBYearTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBYearTo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBYearTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBYearTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBMonthTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMonthTo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMonthTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMonthTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBDayTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBDayTo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBDayTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBDayTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBHourFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourFrom.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBHourFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBMinFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinFrom.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMinFrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinFrom.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBHourTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBHourTo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBHourTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBHourTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBMinTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMinTo.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMinTo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMinTo.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' The filter combos get the same lock. GetSqlCondition therefore sees either "*" or text the
    ''' user did not type.
    ''' </summary>
    Private Sub cboDBCOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBCOM.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBCOM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBCOM.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBSNum_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSNum.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBSNum_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSNum.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Skipped while m_flgInitializing is set. Otherwise each change of the serial-number filter
    ''' calls ResetCategory.
    ''' </summary>
    Private Sub cboDBSNum_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSNum.TextChanged
        If m_flgInitializing Then
            Exit Sub
        End If

        ResetCategory()

    End Sub

    Private Sub cboDBFirmware_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBFirmware.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBFirmware_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBFirmware.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBID.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBID.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBStatus.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBStatus.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Click fires before the new selection is made, so this records the value that Timer1_Tick
    ''' restores if "Others" is picked.
    ''' </summary>
    Private Sub cboDBSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.Click
        f_sPreSettings = cboDBSettings.Text
    End Sub

    Private Sub cboDBSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBSettings.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBSettings_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBSettings.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Acts only after initialization and loading, and only when "Others" is selected. The dialog
    ''' is not shown here; marking the source as "Database" and enabling Timer1 moves it to a later
    ''' timer tick, after this selection event has finished.
    ''' </summary>
    Private Sub cboDBSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBSettings.SelectedIndexChanged
        If m_flgInitializing Then
            Exit Sub
        End If

        If m_flgJustLoaded Then
            Exit Sub
        End If

        If cboDBSettings.Text <> "Others" Then
            Exit Sub
        End If


        g_strForSettings = "Database"
        Timer1.Enabled = True

    End Sub

    Private Sub cboDBProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBProtocol.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBProtocol.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBConnect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBConnect.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBConnect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBConnect.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBMode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBMode.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBMode.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboDBIP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDBIP.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Delete Then
            e.Handled = True
        End If
    End Sub

    Private Sub cboDBIP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDBIP.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Two-tick handshake. When flgTimer is False, the first tick only sets it True. The next tick
    ''' disables the timer, clears the flag, restores the settings text and opens frmSettings.
    ''' Because of this, the dialog appears one to two timer intervals after the selection.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If flgTimer Then
            Timer1.Enabled = False
            flgTimer = False
            If g_strForSettings = "Database" Then
                ' Restoring f_sPreSettings means "Others" does not stay as the combo's text once
                ' the dialog has been opened.
                cboDBSettings.Text = f_sPreSettings
            Else
                cboSettings.Text = f_sPreSettings
            End If
            ' The form name is set before the modal ShowDialog, so frmSettings has it while it
            ' runs.
            frmSettings.f_sFormName = Me.Name
            frmSettings.ShowDialog()
        Else
            flgTimer = True
        End If
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        If m_flgExportingToExcel Then
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor

        ' m_iRowCount is reset before the worker is queued. The loop below reads it as the count
        ' of rows exported so far.
        m_iRowCount = 0
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' The bar's range is the grid's row count. A count of 0 skips the loop below, which also
        ' avoids dividing by a zero Maximum.
        ProgressBar1.Maximum = GridDatabase.RowCount

        m_flgExportingToExcel = True
        ' The tree view is disabled for the length of the export and enabled again after the loop.
        frmTree.TreeView1.Enabled = False

        ' The export runs on a thread-pool thread with state object 1. This UI thread goes on to
        ' the progress loop at once.
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf HandleExportToExcel, 1)

        If GridDatabase.RowCount > 0 Then
            Do

                ' DoEvents keeps the form painting and responding. Other handlers can run during
                ' the loop, which is why delete and export both check m_flgExportingToExcel first.
                System.Windows.Forms.Application.DoEvents()

                ' The bar is updated only while its Value is below Maximum. A ProgressBar throws
                ' if Value is set above Maximum.
                If ProgressBar1.Value < ProgressBar1.Maximum Then
                    ProgressBar1.Value = m_iRowCount
                End If

                ' Integer division gives a whole percent: 250 rows of 1000 shows "25%".
                Status2.Text = "Exporting data to Excel : " & ProgressBar1.Value * 100 \ ProgressBar1.Maximum & "%"

            Loop Until Not m_flgExportingToExcel
        End If

        ' The UI state changed at the start (bar, tree view, status text, cursor) is restored once
        ' the flag is cleared, or right away when the grid has no rows.
        ProgressBar1.Visible = False
        frmTree.TreeView1.Enabled = True
        Status2.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

End Class
