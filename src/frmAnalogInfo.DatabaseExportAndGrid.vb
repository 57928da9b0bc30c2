' Exports the database grid to a new Excel workbook through late-bound automation, switches the
' form to another Access database file after probing its tables, and keeps the grid's row
' selection, record counter and row colours in step with user actions. Opening a file does one of
' two things. The ARAnalog.mdb file in the application folder re-enables the monitor and display
' timers and the write and delete buttons. Any other file puts the form into a browse-only state
' with timers stopped, real-time output switched off and the controller and real-time trend tabs
' hidden. The flag m_flgExportingToExcel is reset here when an export ends and is read by the year
' and month combo handlers, while m_sLastDBFile holds the previously opened file so each open can
' tell whether the global connection must be replaced.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class frmAnalogInfo
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' WaitCallback target queued by cmdExcel_Click: runs the export on a thread-pool thread.
    ''' </summary>
    Private Sub ExportToExcelAction(ByVal state As Object)
        ExportToExcel()
    End Sub

    ''' <summary>
    ''' Writes the sheet with headers in row 3 and grid data from row 4 onward. Any runtime error
    ''' jumps straight to ExitSub, where the message and cleanup run.
    ''' </summary>
    Private Sub ExportToExcel()
        On Error GoTo ExitSub
        Dim JJ As Integer
        Dim II As Integer
        Dim ColIndex As Integer
        Dim m_xlApp As Object
        Dim m_xlBooks As Object
        Dim m_xlBook As Object
        Dim strQuery As String
        '' This sub will show data to excel
        m_xlApp = CreateObject("Excel.Application")
        m_xlBooks = m_xlApp.Workbooks
        m_xlBook = m_xlBooks.Add(True)
        With GridDatabase
            For II = 0 To .Columns.Count - 1
                '' Set column width
                Select Case II
                    Case 0
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 1
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 2
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 6
                    Case 3
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 8
                    Case 4
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 30
                    Case 5
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 6
                    Case 6
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 8
                    Case 7
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 13
                    Case 8
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 9
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 10
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 11
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 12
                    Case 12
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 12
                    Case 13
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 14
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 15
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 16
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 17
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 12
                    Case 18
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 12
                    Case 19
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 20
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 21
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 22
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 23
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 24
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                    Case 25
                        m_xlApp.Cells(1, II + 1).ColumnWidth = 10
                End Select
                ' Hidden grid columns are skipped, and ColIndex advances only for visible ones, so
                ' headers pack to the left. For example, with grid column 2 hidden, grid columns
                ' 0, 1 and 3 land in sheet columns 1, 2 and 3.
                If .Columns(II).Visible = True Then
                    ColIndex = ColIndex + 1
                    m_xlApp.Cells(3, ColIndex) = GridDatabase.Columns(II).HeaderCell.Value
                End If
            Next II
        End With
        With GridDatabase
            ' JJ is 1-based: grid row JJ-1 goes to sheet row JJ+3, so the first data row sits in
            ' row 4 just under the headers. ColIndex restarts at 0 for each row so cells use the
            ' same visible-column packing as the header.
            For JJ = 1 To .RowCount
                ColIndex = 0
                For II = 0 To .Columns.Count - 1
                    If .Columns(II).Visible = True Then
                        ColIndex = ColIndex + 1
                        m_xlApp.Cells(JJ + 3, ColIndex) = .Rows(JJ - 1).Cells(II).Value.ToString
                    End If
                Next II
            Next JJ
        End With


        ' Excel is made visible and left running for the user; only the local references are
        ' dropped.
        m_xlApp.Visible = True
        m_xlBook = Nothing
        m_xlApp = Nothing
' Both the success and the error path end here, so the export flag is cleared and the tree view
' re-enabled either way.
ExitSub:
        m_flgExportingToExcel = False
        frmTree.TreeView1.Enabled = True
        If Err.Number <> 0 Then
            MsgBox(LoadLangString("9024") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            ' On failure the half-filled Excel instance is closed. Turning DisplayAlerts off stops
            ' Excel from asking to save the unsaved workbook during Quit.
            If Not m_xlApp Is Nothing Then
                m_xlApp.DisplayAlerts = False
                m_xlApp.Quit()
                m_xlBook = Nothing
                m_xlApp = Nothing
            End If
        Else
            MsgBox(LoadLangString("9025") & Space(6), MsgBoxStyle.OkOnly, "ATC")
        End If
    End Sub

    ''' <summary>
    ''' Lets the user pick an .mdb file, checks that it has the expected tables, then commits it as
    ''' the current database and reconfigures the form for live or browse-only use.
    ''' </summary>
    Private Sub cmdOpenDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDB.Click
        Dim dtGrid As DataTable
        Dim tmpSQL As String
        Dim tmpConnStr As String
        Dim tmpPreviousDBPath As String = f_sDatabaseFile

        Dim I As Long
        Dim J As Integer
        Dim K As Integer

        With OpenDatabaseFile
            .Title = LoadLangString("9016")
            .AddExtension = True
            .Filter = "Access Files(*.mdb)|*.mdb"
            .FileName = f_sDatabaseFile
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Picking the file already loaded is rejected before any connection is opened.
            If tmpPreviousDBPath = .FileName Then
                MsgBox(LoadLangString("9026") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End With

        Dim tmpDataBase As String
        Dim cnChosenFile As OleDbConnection
        Dim cmdProbe As OleDbCommand
        Dim rdrProbe As OleDbDataReader

        ' A separate probe connection is used, so a bad file leaves g_cnAnalog and all form state
        ' untouched.
        tmpDataBase = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenDatabaseFile.FileName
        Try
            cnChosenFile = New OleDbConnection(tmpDataBase)
            cnChosenFile.Open()
        Catch ex As Exception
            MsgBox(ex.Message & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try

        ' Both queries only need to run; their readers are closed unread. A missing table or
        ' column makes ExecuteReader throw, which shows message 9066 and exits. Finally disposes
        ' the probe connection even on that Exit Sub.
        Try
            tmpSQL = "Select SNum From SerialNumber Where SNum='1'"
            cmdProbe = New OleDbCommand(tmpSQL, cnChosenFile)
            rdrProbe = cmdProbe.ExecuteReader()
            rdrProbe.Close()
            tmpSQL = "Select Date, Time, COM, Firmware, SNum, AQ0, AQ1, AI0, AI1, AI2, AI3, AI4, AI5, AI6, AI7 From Main Where SNum='1'"
            cmdProbe = New OleDbCommand(tmpSQL, cnChosenFile)
            rdrProbe = cmdProbe.ExecuteReader()

            rdrProbe.Close()
        Catch ex As Exception
            MsgBox(OpenDatabaseFile.FileName & " " & LoadLangString("9066") & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        Finally
            cnChosenFile.Dispose()
        End Try

        ' From here on the new file is committed.
        f_sDatabaseFile = OpenDatabaseFile.FileName
        Me.Text = "Database - " & f_sDatabaseFile
        ' The global connection is replaced only when the file differs from the last one opened.
        ' If reopening fails, the form is closed because no usable connection remains.
        If f_sDatabaseFile <> m_sLastDBFile Then
            tmpConnStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & f_sDatabaseFile
            Try
                g_cnAnalog.Close()


                g_cnAnalog = New OleDbConnection(tmpConnStr)
                g_cnAnalog.Open()
            Catch ex As Exception
                MsgBox(ex.Message & Space(6), MsgBoxStyle.Critical, "ATC")
                ExitForm()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        ' m_flgExitTabChanged is True only while the tabs are being shown again.
        m_flgExitTabChanged = True
        If (f_sDatabaseFile = Application.StartupPath & "\ARAnalog.mdb") Then
            cmdDBWrite.Enabled = True
            cmdDelete.Enabled = True
            Call ShowTabPage(SSTabMain, TabController, 0)
            Call ShowTabPage(SSTabMain, TabRTTrend, 3)
        Else
            ' For any other file, the two tabs are shown here only when the previous file was not
            ' the startup database. The branch further down then hides them again in every such
            ' case.
            If (m_sLastDBFile <> Application.StartupPath & "\ARAnalog.mdb") Then
                Call ShowTabPage(SSTabMain, TabController, 0)
                Call ShowTabPage(SSTabMain, TabRTTrend, 3)
            End If
        End If
        m_flgExitTabChanged = False
        Try
            ' m_flgDBFileChanged is only ever set here, never cleared, before the combo boxes and
            ' historical pens are rebuilt from the new file.
            If (m_sLastDBFile <> f_sDatabaseFile) Then
                m_flgDBFileChanged = True
            End If

            Call InitComboBox("Database")
            Call InitComboBox("HistTrend")
            Call SetHistPens()

        Catch ex As Exception
            MsgBox(ex.Message & Space(6), MsgBoxStyle.Critical, "ATC")
            ExitForm()
            Me.Dispose()
            Exit Sub
        End Try

        If (f_sDatabaseFile = Application.StartupPath & "\ARAnalog.mdb") Then
            TimerMonitor.Enabled = True
            TimerDisplay.Enabled = True
        ElseIf f_sDatabaseFile <> Application.StartupPath & "\ARAnalog.mdb" Then
            TimerMonitor.Enabled = False
            TimerDisplay.Enabled = False
            StatusPolling.Text = ""
            StatusPolling.Image = Me.Image16.Images(1)

            cmdDBWrite.Enabled = False
            cmdDelete.Enabled = False
            Call HideTabPage(SSTabMain, TabController)
            Call HideTabPage(SSTabMain, TabRTTrend)
            ' A running real-time session is stopped and both master switches reset. For channels
            ' 1 to 10, the percentage label is zeroed and all ten lights (indices 0 to 9) go grey.
            ' The alarm icon is reset only for channels whose switch was on.
            If TimerRealTime.Enabled = True Then
                TimerRealTime.Enabled = False
                m_flgMainSwitchOnOff = False
                Me.cmdMainSwitch.Image = Me.Image16.Images(5)
                Me.TimerAlarm.Enabled = False
                m_flgMainAlarmOnOff = False
                Me.cmdMainAlarm.Image = Me.Image16.Images(7)
                Me.lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                Me.lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                For J = 1 To 10
                    Me.lblPercentLeft(J).Text = 0
                    For K = 0 To 9
                        Me.arrLight(J)(K).BackColor = Color.FromArgb(230, 230, 230)
                    Next
                    If Me.arrSwitch(J) = True Then
                        Me.cmdAlarm(J).Image = Me.Image16.Images(9)
                        Me.arrAlarm(J) = False
                    End If
                Next J
            End If
            ' Channels 1 to 10 showing "None" are forced off. The others follow
            ' TimerRealTime.Enabled, which the block above has already turned off, so they also
            ' end up off.
            For J = 1 To 10
                If Me.lblDataRight(J).Text = "None" Then
                    Me.cmdSwitch(J).Image = Me.Image16.Images(5)
                    Me.arrSwitch(J) = False
                Else
                    Me.cmdSwitch(J).Image = IIf(TimerRealTime.Enabled = True, Me.Image16.Images(4), Me.Image16.Images(5))
                    Me.arrSwitch(J) = TimerRealTime.Enabled
                End If
            Next
        End If
        ' This is updated only after every comparison above that needs the previous file.
        m_sLastDBFile = f_sDatabaseFile
        dtGrid = GridDatabase.DataSource
        ' Rows are removed from last to first so RemoveAt never shifts an index still to be
        ' visited. With 3 rows, the indices removed are 2, 1, then 0.
        For I = (dtGrid.Rows.Count - 1) To 0 Step -1
            dtGrid.Rows.RemoveAt(I)
        Next I
    End Sub

    ''' <summary>
    ''' Clicks on the column header give RowIndex -1 and are ignored.
    ''' </summary>
    Private Sub GridDatabase_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellClick
        If e.RowIndex < 0 Then Exit Sub
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' The whole row is selected whenever one of its cells gains focus.
    ''' </summary>
    Private Sub GridDatabase_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellEnter
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.RowEnter
        ' RowIndex is zero-based, so 1 is added for display: entering row index 4 of 20 rows shows
        ' "5 / 20".
        lblRecords.Text = LoadLangString("0215") & " : " & e.RowIndex + 1 & " / " & GridDatabase.RowCount
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    ''' <summary>
    ''' Row colours are recomputed over all rows after each sort. Rows whose column 6 reads
    ''' "Disconnected" turn red, and all others black.
    ''' </summary>
    Private Sub GridDatabase_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDatabase.Sorted
        With GridDatabase

            If .RowCount > 0 Then
                Dim J As Integer
                For J = 0 To .RowCount - 1
                    If .Rows(J).Cells(6).Value = "Disconnected" Then
                        .Rows(J).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(J).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' While an export runs, switching the box off and back on dismisses the list that is opening,
    ''' so the start year cannot change mid-export. Focus then returns to the box.
    ''' </summary>
    Private Sub cboDBYearFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBYearFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBYearFrom.Enabled = False
            cboDBYearFrom.Enabled = True
            cboDBYearFrom.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same guard as the year box, applied to the start month.
    ''' </summary>
    Private Sub cboDBMonthFrom_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMonthFrom.DropDown
        If m_flgExportingToExcel = True Then
            cboDBMonthFrom.Enabled = False
            cboDBMonthFrom.Enabled = True
            cboDBMonthFrom.Focus()
        End If
    End Sub
End Class
