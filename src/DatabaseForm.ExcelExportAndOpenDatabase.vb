' Exports the visible columns of GridDatabase to a new Excel workbook through late-bound COM
' automation, and switches the form to another Access database file. ExportToExcel writes a
' selection caption in sheet row 1, headers in row 3 and data from row 4, then clears
' m_flgExportingToExcel and re-enables the tree view whether or not it succeeded. cmdOpenDB_Click
' checks a chosen .mdb on a short-lived connection before it replaces the shared g_cnControl. It
' then shows or hides the controller tabs, timers and real-time displays depending on whether the
' file is ARController.mdb in the startup folder, records the file in m_sLastDBFile and empties
' the grid's table. The grid handlers keep the whole row selected as the current cell moves and
' show the record position.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

#Region "%                     Database                  %"
#Region "Export Excel"
    ''' <summary>
    ''' Calls on the Object variables are late bound, which needs Option Strict Off. On Error sends
    ''' any failure to ErrorBlock, and the success path also falls through to that label, so the
    ''' flag reset and tree re-enable run either way. Err.Number then picks the failure or success
    ''' message. iCount starts at 0 and counts visible columns written so far.
    ''' </summary>
    Private Sub ExportToExcel()
        'Export to Excel
        Dim xlApp As Object
        Dim xlBook As Object
        Dim i As Integer
        Dim iCount As Integer
        On Error GoTo ErrorBlock
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add(True)
        ' Row 2 is left empty, so headers start in row 3 and data in row 4.
        xlApp.Cells(1, 1) = "Selection : " + lblSelection.Text
        With GridDatabase
            For i = 0 To .Columns.Count - 1
                Select Case i
                    Case 0
                        ' Widths are keyed by grid column index but applied to the sheet
                        ' column packed by count of visible columns, so each width follows
                        ' its data.
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 1
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 2
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 6
                    Case 3
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 8
                    Case 4
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 30
                    Case 5
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 6
                    Case 6
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 8
                    Case 7
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 13
                    Case 8
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 9
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 10
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 11
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 12
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 13
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 14
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 15
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 16
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 17
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 18
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 19
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 20
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 21
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 22
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 23
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 24
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 25
                        xlApp.Cells(1, iCount + 1).ColumnWidth = 10
                End Select
                ' Only visible grid columns take a sheet column, so hidden ones leave no gap. For
                ' example, if grid column 1 is hidden, column 1's width 10 and then column 2's
                ' width 6 both land on sheet column 2, and the header of grid column 2 goes there
                ' too. Grid columns past index 25 get no explicit width.
                If .Columns(i).Visible = True Then
                    iCount = iCount + 1
                    xlApp.Cells(3, iCount) = .Columns(i).HeaderCell.Value
                End If
            Next
        End With
        ' Outside sSysInfo, columns 10 to 73 (j + 1) are set to width 7. This overrides the
        ' widths set above for those sheet columns.
        If lblSelection.Text <> sSysInfo Then
            Dim j As Integer
            For j = 9 To 72
                xlApp.Cells(1, j + 1).ColumnWidth = 7
            Next
        End If
        'Export Database
        Dim s As Integer
        With GridDatabase
            ' Grid row s - 1 goes to sheet row s + 3, so grid row 0 lands on sheet row 4 under the
            ' headers. iCount is reset for each row so every value lines up with its header. A
            ' cell whose Value is Nothing makes ToString raise an error, which jumps to
            ' ErrorBlock.
            For s = 1 To .RowCount
                m_iRowCount = s
                iCount = 0
                For i = 0 To .Columns.Count - 1
                    If .Columns(i).Visible = True Then
                        iCount = iCount + 1
                        xlApp.Cells(s + 3, iCount) = .Rows.Item(s - 1).Cells(i).Value.ToString
                    End If
                Next
            Next s
        End With
        ' The references are released without Quit, so the workbook stays open in Excel for the
        ' user.
        xlApp.Visible = True 'Make sure Excel is visible and give user control of Microsoft Excel"s lifetime.
        xlBook = Nothing
        xlApp = Nothing
ErrorBlock:
        m_flgExportingToExcel = False
        frmTree.TreeView1.Enabled = True
        ' On failure Excel is shut only if it was created. DisplayAlerts is turned off first so
        ' Quit does not prompt to save the partly filled workbook.
        If Err.Number <> 0 Then
            MsgBox(LoadLangString("9024") + Space(6), MsgBoxStyle.Exclamation, "ATC")
            If Not xlApp Is Nothing Then
                xlApp.DisplayAlerts = False
                xlApp.Quit()
                xlBook = Nothing
                xlApp = Nothing
            End If
        Else
            MsgBox(LoadLangString("9025") + Space(6), MsgBoxStyle.OkOnly, "ATC")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Asks for an .mdb file and rejects it if it matches the current one or lacks the expected
    ''' tables. The shared connection and the form state change only after both checks pass, so a
    ''' rejected file leaves everything as it was.
    ''' </summary>
    Private Sub cmdOpenDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDB.Click
        Dim sCurrentDatabase As String = f_sDatabaseFile
        Dim sConnection As String
        Dim Command2 As OleDbCommand
        Dim myConnection As OleDbConnection
        Dim reader As OleDbDataReader
        Dim sStatement As String
        Dim ltblDB As DataTable
        Dim intI As Int64
        Dim i As Integer
        Dim j As Integer

        'Display the open dialog.
        With OpenDatabaseFile
            .Title = LoadLangString("9016")
            .AddExtension = True
            .Filter = "Access Files(*.mdb)|*.mdb"
            .FileName = f_sDatabaseFile
            ' A result of 2 is DialogResult.Cancel.
            If .ShowDialog = 2 Then
                Exit Sub
            ElseIf sCurrentDatabase = .FileName Then
                MsgBox(LoadLangString("9026") + Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ATC")
                Exit Sub
            End If
        End With
        'Create a new connection to the database.
        sConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + OpenDatabaseFile.FileName
        Try
            myConnection = New OleDbConnection(sConnection)
            myConnection.Open()
        Catch exp As Exception
            MsgBox(exp.Message + Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try
        ' Opening a reader on each query fails if the SerialNumber or Main table, or any named
        ' column, is missing. That is how the file is checked for the expected structure. The
        ' Finally block disposes the test connection whether or not the check passes.
        Try
            'Check All Table
            sStatement = "Select SNum, mType From SerialNumber Where SNum='1'"
            Command2 = New OleDbCommand(sStatement, myConnection)
            reader = Command2.ExecuteReader()
            reader.Close()
            sStatement = "Select Date, Time, COM, Firmware, SNum, Connect, Mode, IP From Main Where SNum='1'"
            Command2 = New OleDbCommand(sStatement, myConnection)
            reader = Command2.ExecuteReader()
            reader.Close()
        Catch exp As Exception
            MsgBox(OpenDatabaseFile.FileName + " " + LoadLangString("9066") + Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        Finally
            myConnection.Dispose()
        End Try
        ' Swaps a forward slash after the startup path for a backslash, so the later equality
        ' tests against StartupPath + "\ARController.mdb" match the same file.
        f_sDatabaseFile = Replace(OpenDatabaseFile.FileName, Application.StartupPath + "/", Application.StartupPath + "\")
        Me.Text = "Database - " + f_sDatabaseFile

        ' g_cnControl is replaced only when the file differs from the last one opened. If the new
        ' connection cannot open, the form is closed because no usable connection is left.
        If f_sDatabaseFile <> m_sLastDBFile Then
            'Open Database Connection
            sConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + f_sDatabaseFile
            Try
                g_cnControl.Close()
                g_cnControl = New OleDbConnection(sConnection)
                g_cnControl.Open()
            Catch ex As Exception
                MsgBox(ex.Message + Space(6), MsgBoxStyle.Critical, "ATC")
                ExitForm()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        'Hide or Show tab
        m_flgExitTabChanged = True
        If f_sDatabaseFile = Application.StartupPath + "\ARController.mdb" Then
            cmdDBWrite.Enabled = True   'Write also changed API
            cmdDelete.Enabled = True    'Write also changed API
            Call ShowTabPage(SSTabMain, TabController, 0)
            Call ShowTabPage(SSTabMain, TabRTTrend, 3)
        Else
            ' When neither the new nor the previous file is the controller database, the tabs are
            ' shown here and then hidden again further down, because the new file is not the
            ' controller database.
            If m_sLastDBFile <> Application.StartupPath + "\ARController.mdb" Then
                Call ShowTabPage(SSTabMain, TabController, 0)
                Call ShowTabPage(SSTabMain, TabRTTrend, 3)
            End If
        End If
        m_flgExitTabChanged = False

        Try
            ' m_flgDBFileChanged is set before ResetCategory runs and is only ever set True in
            ' this handler.
            If m_sLastDBFile <> f_sDatabaseFile Then m_flgDBFileChanged = True
            Call ResetCategory()
        Catch ex As Exception
            MsgBox(ex.Message + Space(6), MsgBoxStyle.Critical, "ATC")
            ExitForm()
            Me.Dispose()
            Exit Sub
        End Try

        If f_sDatabaseFile = Application.StartupPath + "\ARController.mdb" Then
            TimerMonitor.Enabled = True
            TimerDisplay.Enabled = True
        Else
            If f_sDatabaseFile <> Application.StartupPath + "\ARController.mdb" Then
                TimerMonitor.Enabled = False
                TimerDisplay.Enabled = False
                StatusPolling.Text = ""
                StatusPolling.Image = Image16.Images(1)
                cmdDBWrite.Enabled = False    'Write also changed API
                cmdDelete.Enabled = False    'Write also changed API
                Call HideTabPage(SSTabMain, TabController)
                Call HideTabPage(SSTabMain, TabRTTrend)
                ' Stopping real-time mode returns all eight channels to idle: percent labels to 0,
                ' all ten lamps per channel to light grey, and the alarm cleared on any
                ' switched-on channel. The main switch and alarm buttons are reset too.
                If TimerRealTime.Enabled = True Then
                    TimerRealTime.Enabled = False
                    m_flgMainSwitchOnOff = False
                    cmdMainSwitch.Image = Image16.Images(5)
                    TimerAlarm.Enabled = False
                    m_flgMainAlarmOnOff = False
                    cmdMainAlarm.Image = Image16.Images(7)
                    lblRTStatus.Text = LoadLangString("0153") + " : " + LoadLangString("0271")
                    lblRTStatusII.Text = LoadLangString("0153") + " : " + LoadLangString("0271")
                    For i = 1 To 8
                        lblPercentLeft(i).Text = 0
                        For j = 0 To 9
                            arrLight(i)(j).BackColor = Color.FromArgb(230, 230, 230)
                        Next j
                        If arrSwitch(i) = True Then
                            cmdAlarm(i).Image = Image16.Images(9)
                            arrAlarm(i) = False
                        End If
                    Next i
                End If
                ' The pens' labels and switches exist once the Realtime Trends tab has been shown.
                If m_flgTabRTTrendLoaded Then
                For i = 1 To 8
                    If lblDataRight(i).Text = "None" Then
                        cmdSwitch(i).Image = Image16.Images(5)
                        arrSwitch(i) = False
                    Else
                        ' The real-time timer is never running at this point, because it was
                        ' stopped just above if it had been. So this resolves to Images(5) and
                        ' False here.
                        cmdSwitch(i).Image = IIf(TimerRealTime.Enabled = True, Image16.Images(4), Image16.Images(5))
                        arrSwitch(i) = TimerRealTime.Enabled
                    End If
                Next i
                End If
            End If
        End If

        ' Stored so the next call can tell whether the file changed and which tab branch applies.
        m_sLastDBFile = f_sDatabaseFile

        'Databse
        ltblDB = GridDatabase.DataSource
        'Clear Table
        For intI = ltblDB.Rows.Count - 1 To 0 Step -1
            ' Rows are removed from the last index down, so the indices still to be removed stay
            ' valid. With three rows, indices 2, 1 and 0 are removed in turn.
            ltblDB.Rows.RemoveAt(intI)
        Next
    End Sub

    Private Sub GridDatabase_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellClick
        ' A RowIndex of -1 means the column header was clicked, and it has no row to select.
        If e.RowIndex < 0 Then Exit Sub
        GridDatabase.Rows.Item(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        GridDatabase.Rows.Item(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellEnter
        ' Unlike the click handlers, this one has no guard for a negative RowIndex.
        GridDatabase.Rows.Item(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.RowEnter
        ' Shows a 1-based position, so entering row index 4 of a 20-row grid displays 5 / 20.
        ' RowCount is read at entry time.
        lblRecords.Text = LoadLangString("0215") + " : " + (e.RowIndex + 1).ToString + " / " + GridDatabase.RowCount.ToString
        GridDatabase.Rows.Item(e.RowIndex).Selected = True
    End Sub
#End Region

End Class
