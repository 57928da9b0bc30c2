' Exports the database grid to a new Excel workbook and switches the form to a different Access
' database chosen by the user. The export drives Excel through late-bound COM calls, which Option
' Strict Off permits. Opening a database probes the chosen file, repoints the shared connection
' g_cnControl, and enables or hides the controller and real-time trend features depending on
' whether the file is the ARController.mdb in the startup folder. m_sLastDBFile holds the previous
' file and is compared against several times before it is updated at the very end. The grid event
' handlers keep the whole row under the current cell selected.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Management
Imports Microsoft.Win32.SafeHandles
Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form
    '=========================================================
    'Export to EXCEL
    Private Sub ExportToExcel()
        Dim iCount As Integer
        Dim iCol As Integer
        Dim iRow As Integer
        Dim xlMis As Object
        Dim xlApplication As Object
        Dim xlWorkBooks As Object
        Dim xlWorkBook As Object
        Dim xlWorkSheets As Object
        Dim xlWorkSheet As Object

        ' Any failure below jumps to the handler label. That label is also reached by falling
        ' through after a successful export, so Err.Number is the only thing that tells success
        ' from failure there.
        On Error GoTo ExportToExcelError_Handler

        xlApplication = CreateObject("Excel.Application")
        xlWorkBooks = xlApplication.Workbooks
        xlWorkBook = xlWorkBooks.Add
        ' Excel is left running and visible for the user and is not quit here.
        xlWorkSheets = xlApplication.worksheets.item(1)
        xlMis = System.Reflection.Missing.Value

        ' The sheet layout is the selection caption in A1, column headers in row 3 and data from
        ' row 4 on.
        xlApplication.cells(1, 1) = "Selection : " & lblSelection.Text
        With GridDatabase
            ' Widths are chosen by grid column index and placed on the next visible sheet
            ' column. A hidden column's width is overwritten by the next visible column.
            For iCol = 0 To .Columns.Count - 1
                Select Case iCol
                    Case 0
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 1
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 2
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 6
                    Case 3
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 8
                    Case 4
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 30
                    Case 5
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 6
                    Case 6
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 8
                    Case 7
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 13
                    Case 8
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 9
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 10
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 11
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 12
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 13
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 14
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 15
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 16
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 17
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 18
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 12
                    Case 19
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 20
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 21
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 22
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 23
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 24
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                    Case 25
                        xlApplication.Cells(1, iCount + 1).ColumnWidth = 10
                End Select
                If .Columns.Item(iCol).Visible = True Then
                    iCount = iCount + 1
                    ' iCount counts visible columns only, so headers pack left without gaps for
                    ' hidden grid columns.
                    xlApplication.Cells(3, iCount) = .Columns(iCol).HeaderCell.Value
                End If
            Next iCol
        End With
        ' For the system-info selection the per-column widths set above are kept.
        If lblSelection.Text = sSysInfo Then GoTo Next_Step

        ' This sets sheet columns 10 to 74 to width 7, which replaces any width the Select Case
        ' gave to sheet columns 10 to 26.
        For iCol = 9 To 73
            xlApplication.Cells(1, iCol + 1).ColumnWidth = 7
        Next iCol

Next_Step:
        With GridDatabase
            ' Grid row iRow - 1 goes to sheet row iRow + 3, so grid row 0 lands on sheet row 4,
            ' under the headers in row 3.
            For iRow = 1 To .RowCount
                ' Records how far the export has reached.
                m_iRowCount = iRow
                ' The visible-column counter restarts for every row so that the data lines up
                ' under the headers written in row 3.
                iCount = 0
                For iCol = 0 To .Columns.Count - 1
                    If .Columns.Item(iCol).Visible = True Then
                        iCount = iCount + 1
                        xlApplication.Cells(iRow + 3, iCount) = .Item(iCol, iRow - 1).Value.ToString
                    End If
                Next iCol
            Next iRow
        End With
        xlApplication.Visible = True
        xlWorkSheets = Nothing
        xlWorkBook = Nothing
ExportToExcelError_Handler:
        ' These run on both paths, so the tree is enabled again even when the export fails
        ' partway.
        m_flgExportingToExcel = False
        frmTree.TreeView1.Enabled = True
        If Err.Number <> 0 Then
            ' On failure Excel is shown too, so the user can see the partial workbook.
            If Not xlApplication Is Nothing Then xlApplication.Visible = True
            MsgBox(LoadLangString("9024") & Space(6), MsgBoxStyle.Exclamation, "ATC")
        Else
            MsgBox(LoadLangString("9025") & Space(6), , "ATC")
        End If
    End Sub

    '=========================================================
    Private Sub cmdOpenDB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpenDB.Click
        Dim sCurrent As String
        Dim sDbConnect, sSQL As String
        Dim cnDatabase As OleDbConnection
        Dim rsMDB As OleDbDataReader 'Will contain our resultset.
        Dim cmdDB As OleDbCommand 'Allows us too define which recordset too open.
        Dim oTable As DataTable
        Dim e As Exception
        Dim i, iSwitch As Integer
        Dim iUnit, iChannel As Integer
        Dim iRowCount As Long

        sCurrent = f_sDatabaseFile
        With OpenDatabaseFile
            .Title = LoadLangString("9016")
            .AddExtension = True
            .Filter = "Access Files(*.mdb)|*.mdb"
            .FileName = f_sDatabaseFile
            ' A cancelled dialog leaves the current database and every form state unchanged.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Choosing the file that is already open is rejected before any connection is touched.
            If sCurrent = OpenDatabaseFile.FileName Then
                MsgBox(LoadLangString("9026") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Exit Sub
            End If
        End With

        sDbConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenDatabaseFile.FileName
        Try
            cnDatabase = New OleDbConnection(sDbConnect)
            ' This connection only tests whether the file can be opened and is disposed before the
            ' real switch.
            cnDatabase.Open()
        Catch e
            MsgBox(e.Message & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try

        Try
            ' Both queries check that the SerialNumber and Main tables exist with the expected
            ' columns. Their results are discarded, and any error rejects the file with its name
            ' in the message.
            sSQL = "Select SNum, mType From SerialNumber Where SNum='1'"
            cmdDB = New OleDbCommand(sSQL, cnDatabase)
            rsMDB = cmdDB.ExecuteReader
            rsMDB.Close()
            sSQL = "Select Date, Time, COM, Firmware, SNum, Connect, Mode, IP From Main Where SNum='1'"
            cmdDB = New OleDbCommand(sSQL, cnDatabase)
            rsMDB = cmdDB.ExecuteReader
            rsMDB.Close()
        Catch e
            cnDatabase.Dispose()
            MsgBox(OpenDatabaseFile.FileName & " " & LoadLangString("9066") & Space(6), MsgBoxStyle.Critical, "ATC")
            Exit Sub
        End Try
        cnDatabase.Dispose()
        ' Forward slashes after the startup path become backslashes so the comparisons with
        ' StartupPath & "\ARController.mdb" below match.
        f_sDatabaseFile = Replace(OpenDatabaseFile.FileName, Application.StartupPath & "/", Application.StartupPath & "\")
        Me.Text = "Database - " & f_sDatabaseFile
        ' The shared connection is replaced only when the file really differs from the last one.
        ' If reopening fails, the form is closed, because g_cnControl has already been closed.
        If f_sDatabaseFile <> m_sLastDBFile Then
            sDbConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & f_sDatabaseFile
            Try
                g_cnControl.Close()
                g_cnControl = New OleDbConnection(sDbConnect)
                g_cnControl.Open()
            Catch e
                MsgBox(e.Message & Space(6), MsgBoxStyle.Critical, "ATC")
                ExitForm()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        ' The flag is True only while the ShowTabPage calls run.
        m_flgExitTabChanged = True
        If f_sDatabaseFile = (Application.StartupPath & "\ARController.mdb") Then
            cmdDBWrite.Enabled = True
            cmdDelete.Enabled = True
            Call ShowTabPage(SSTabMain, TabController, 0)
            Call ShowTabPage(SSTabMain, TabRTTrend, 3)
        Else
            ' When the new file is not ARController.mdb, the tabs are shown here only if the
            ' previous file was not ARController.mdb either. They are hidden again further down in
            ' the Else branch.
            If m_sLastDBFile <> (Application.StartupPath & "\ARController.mdb") Then
                Call ShowTabPage(SSTabMain, TabController, 0)
                Call ShowTabPage(SSTabMain, TabRTTrend, 3)
            End If
        End If
        m_flgExitTabChanged = False

        Try
            ' m_sLastDBFile still holds the previous file here, so this detects a real change
            ' before ResetCategory runs.
            If m_sLastDBFile <> f_sDatabaseFile Then
                m_flgDBFileChanged = True
            End If
            ResetCategory()
        Catch e
            MsgBox(e.Message & Space(6), MsgBoxStyle.Critical, "ATC")
            ExitForm()
            Me.Dispose()
            Exit Sub
        End Try

        If f_sDatabaseFile = (Application.StartupPath & "\ARController.mdb") Then
            TimerMonitor.Enabled = True
            TimerDisplay.Enabled = True
        ElseIf (f_sDatabaseFile <> (Application.StartupPath & "\ARController.mdb")) Then
            ' Any file other than ARController.mdb is treated as read-only. Monitoring stops, and
            ' writing, deleting and the controller and trend tabs are unavailable.
            TimerMonitor.Enabled = False
            TimerDisplay.Enabled = False
            StatusPolling.Text = ""
            StatusPolling.Image = Image16.Images(1)
            cmdDBWrite.Enabled = False
            cmdDelete.Enabled = False
            Call HideTabPage(SSTabMain, TabController)
            Call HideTabPage(SSTabMain, TabRTTrend)
            ' Live trending is stopped only if it was running. The status labels, the 8 units × 10
            ' channel lights and the alarm buttons of switched-on units are then reset.
            If TimerRealTime.Enabled Then
                TimerRealTime.Enabled = False
                m_flgMainSwitchOnOff = False
                cmdMainSwitch.Image = Image16.Images(5)
                TimerAlarm.Enabled = False
                m_flgMainAlarmOnOff = False
                cmdMainAlarm.Image = Image16.Images(7)

                lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                For iUnit = 1 To 8
                    lblPercentLeft(iUnit).Text = 0
                    For iChannel = 0 To 9
                        arrLight(iUnit)(iChannel).BackColor = Color.FromArgb(230, 230, 230)
                    Next iChannel
                    ' arrSwitch still holds the state from before this switch, so only units that
                    ' were on get their alarm image and flag reset.
                    If arrSwitch(iUnit) Then
                        cmdAlarm(iUnit).Image = Image16.Images(9)
                        arrAlarm(iUnit) = False
                    End If
                Next iUnit
            End If

            ' TimerRealTime is always stopped by this point, so every unit ends switched off.
            ' Units showing "None" are also switched off.
            ' The pens' labels and switches exist once the Realtime Trends tab has been shown.
            If m_flgTabRTTrendLoaded Then
            For iUnit = 1 To 8
                If lblDataRight(iUnit).Text = "None" Then
                    cmdSwitch(iUnit).Image = Image16.Images(5)
                    arrSwitch(iUnit) = False
                Else
                    cmdSwitch(iUnit).Image = IIf(TimerRealTime.Enabled, Image16.Images(4), Image16.Images(5))
                    arrSwitch(iUnit) = TimerRealTime.Enabled
                End If
            Next iUnit
            End If
        End If

        ' Updated last, because every comparison above needs the previous file name.
        m_sLastDBFile = f_sDatabaseFile

        ' The grid's DataSource is used as a DataTable. Its rows are removed from the last one to
        ' the first so that each removal does not shift the index of a row still to be removed.
        ' With an empty table iRowCount is -1 and the loop does not run.
        oTable = GridDatabase.DataSource
        iRowCount = oTable.Rows.Count - 1
        For i = iRowCount To 0 Step -1
            oTable.Rows.RemoveAt(i)
        Next i
    End Sub

    Private Sub GridDatabase_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellClick
        ' A RowIndex of -1 is the column header row, which has no row to select.
        If eventArgs.RowIndex < 0 Then
            Exit Sub
        End If
        GridDatabase.Rows(eventArgs.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellDoubleClick
        If eventArgs.RowIndex < 0 Then
            Exit Sub
        End If
        GridDatabase.Rows(eventArgs.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellEnter
        ' Entering any cell selects its entire row. This handler has no header-row check.
        GridDatabase.Rows(eventArgs.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_RowEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.RowEnter
        ' Arithmetic + binds tighter than &, so the index is incremented before concatenation. For
        ' RowIndex 4 in a 20-row grid the label ends in "5 / 20".
        lblRecords.Text = LoadLangString("0215") & " : " & eventArgs.RowIndex + 1 & " / " & GridDatabase.RowCount
        GridDatabase.Rows(eventArgs.RowIndex).Selected = True
    End Sub


End Class
