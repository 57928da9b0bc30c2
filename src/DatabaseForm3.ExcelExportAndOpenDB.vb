' Exports the visible columns and rows of GridDatabase to a new Excel workbook through late-bound
' COM automation, and switches the form to another Access database chosen in a file dialog. The
' export writes a selection caption on sheet row 1, headers on row 3 and data from row 4. On both
' success and failure it ends by clearing m_flgExportingToExcel and re-enabling the tree view. The
' open handler probes the chosen file's SerialNumber and Main tables before replacing the shared
' connection g_cnControl. It then shows or hides the controller and real-time trend tabs and
' timers, depending on whether the file is ARController_53.mdb in the startup folder. The grid
' handlers keep the row under the cursor selected and the record counter current.
Imports System.Data.OleDb

Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' nCount starts at 0 and maps visible grid columns to sheet columns 1, 2, 3 and so on, so
	''' hidden columns leave no gaps in the sheet.
	''' </summary>
	Private Sub ExportToExcel()
		' Any COM or grid error jumps to the shared cleanup at errP, where Err.Number decides
		' which message is shown.
		On Error GoTo errP
		Dim nCount As Integer
		Dim xlsApp As Object
		Dim xlsWBk As Object
		Dim xlsSheet As Object
		Dim i As Integer
        Dim j, k, l As Integer
		
		' Excel must be installed for this late-bound call to succeed; if it fails, xlsApp stays
		' Nothing and the cleanup skips Quit.
		xlsApp = CreateObject("Excel.Application")
		xlsWBk = xlsApp.Workbooks
		xlsSheet = xlsWBk.Add(True)
		' Cells on the application object addresses the active sheet of the workbook just added.
		xlsApp.Cells(1, 1) = "Selection : " & lblSelection.Text
		With GridDatabase
			' Widths are chosen by grid column index i and set on the sheet column nCount + 1 that
			' its header and data take, nCount counting visible columns only.
			For i = 0 To .Columns.Count - 1
                ' Because nCount is not incremented for a hidden column, the next visible column
                ' overwrites that sheet width. For example, with column 2 hidden, sheet column 3
                ' first gets 6 and then 8 from index 3. Indexes above 25 keep Excel's default
                ' width.
                Select Case i
                    Case 0
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  ' Connect
                    Case 1
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  ' Com Port
                    Case 2
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 6   ' Speed
                    Case 3
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 8   ' Serial No
                    Case 4
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 30  ' DB File
                    Case 5
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 6   ' DB Stations
                    Case 6
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 8   ' DB Stations
                    Case 7
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 13  ' Last Updated
                    Case 8
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  ' Station Config
                    Case 9
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  ' Light Group
                    Case 10
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  ' Power Monitoring
                    Case 11
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 12  ' 10 Years
                    Case 12
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 12  ' 10 Years
                    Case 13
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10  'Holiday
                    Case 14
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 15
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 16
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 17
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 12   ' Lighing
                    Case 18
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 12   ' Lighing
                    Case 19
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 20
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 21
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 22
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 23
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 24
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                    Case 25
                        xlsApp.Cells(1, nCount + 1).ColumnWidth = 10   ' Lighing
                End Select
				' Headers go on row 3, which leaves row 2 empty between the caption and the table.
				If .Columns(i).Visible Then
					nCount = nCount + 1
					xlsApp.Cells(3, nCount) = .Columns(i).HeaderCell.Value
				End If
			Next i
		End With
		
        ' For any selection other than sSysInfo, sheet columns 10 through 74 are forced to width 7
        ' (j = 9 sets column 10), overriding the widths set from cases 9 to 25 above.
        If lblSelection.Text <> sSysInfo Then
            For j = 9 To 73
                xlsApp.Cells(1, j + 1).ColumnWidth = 7  ' DB Stations
            Next j
        End If

		With GridDatabase
			' Grid row j - 1 goes to sheet row j + 3, so the first grid row lands on row 4, just
			' under the headers. nCount restarts on each row so the data lines up with the header
			' columns.
			For j = 1 To .RowCount
                m_iRowCount = j
				nCount = 0

                For k = 0 To .Columns.Count - 1
					If .Columns(k).Visible Then
						nCount = nCount + 1
						xlsApp.Cells(j + 3, nCount) = .Rows(j - 1).Cells(k).Value.ToString
					End If
				Next k
			Next j
		End With

		' The workbook is left open and visible for the user; the references are dropped without
		' calling Quit, so Excel keeps running.
		xlsApp.Visible = True
		xlsSheet = Nothing
		xlsApp = Nothing
		
		' On success control reaches the same cleanup with Err.Number still 0, which selects the
		' completion message.
		GoTo errP
errP: 
		m_flgExportingToExcel = False
		frmTree.TreeView1.Enabled = True
        
		If Err.Number <> 0 Then
			MsgBox(LoadLangString("9024") & Space(6), MsgBoxStyle.Exclamation, "ATC")
			' On failure Excel is closed with DisplayAlerts off, so no save prompt appears for the
			' partly filled workbook.
			If Not xlsApp Is Nothing Then
				xlsApp.DisplayAlerts = False
				xlsApp.Quit()
				xlsSheet = Nothing
				xlsApp = Nothing
			End If
		Else
            MsgBox(LoadLangString("9025") & Space(6), MsgBoxStyle.OkOnly, "ATC")
		End If

    End Sub

    ''' <summary>
    ''' Choosing the file that is already open only shows message 9026 and changes nothing. Any
    ''' other file must pass the open and table probes before the form's state is touched.
    ''' </summary>
    Private Sub cmdOpenDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDB.Click
        Dim sOldDBFile As String = f_sDatabaseFile
        With OpenDatabaseFile
            .Title = LoadLangString("9016")
            .AddExtension = True
            .Filter = "Access Files(*.mdb)|*.mdb"
            .FileName = f_sDatabaseFile
            If .ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            Else
                If sOldDBFile = .FileName Then
                    MsgBox(LoadLangString("9026") & Space(6), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ATC")
                Else
                    Dim l_cnOpen As OleDbConnection
                    Dim l_rsOpen As OleDbDataReader
                    Dim l_cmdOpen As OleDbCommand
                    Dim l_sqlOpen As String
                    Dim l_sConnString As String

                    ' If the chosen file cannot be opened, the message is shown and the current
                    ' database and connection stay as they were.
                    l_sqlOpen = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & OpenDatabaseFile.FileName
                    Try
                        l_cnOpen = New OleDbConnection(l_sqlOpen)
                        l_cnOpen.Open()
                    Catch Ex As Exception
                        MsgBox(Ex.Message & Space(6), vbCritical, "ATC")
                        Exit Sub
                    End Try
                    Try
                        ' Both readers are closed at once. Only whether the SerialNumber and Main
                        ' tables with these columns can be queried matters, and a failure rejects
                        ' the file with message 9066.
                        l_sqlOpen = "Select SNum, mType From SerialNumber Where SNum='1'"
                        l_cmdOpen = New OleDbCommand(l_sqlOpen, l_cnOpen)
                        l_rsOpen = l_cmdOpen.ExecuteReader
                        l_rsOpen.Close()

                        l_sqlOpen = "Select Date, Time, COM, Firmware, SNum, Connect, Mode, IP From Main Where SNum='1'"
                        l_cmdOpen = New OleDbCommand(l_sqlOpen, l_cnOpen)
                        l_rsOpen = l_cmdOpen.ExecuteReader

                        l_rsOpen.Close()
                    Catch Ex As Exception
                        l_cnOpen.Dispose()
                        MsgBox(OpenDatabaseFile.FileName & " " & LoadLangString("9066") & Space(6), vbCritical, "ATC")
                        Exit Sub
                    End Try
                    l_cnOpen.Dispose()
                    ' A forward slash after the startup path becomes a backslash, so the
                    ' comparisons below with Application.StartupPath & "\ARController_53.mdb"
                    ' match.
                    f_sDatabaseFile = Replace(OpenDatabaseFile.FileName, Application.StartupPath & "/", Application.StartupPath & "\")
                    Me.Text = "Database - " & f_sDatabaseFile
                    ' The shared connection is only replaced when the file differs from the last
                    ' one used. If the new connection fails, the form is closed and disposed.
                    If f_sDatabaseFile <> m_sLastDBFile Then
                        l_sConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & f_sDatabaseFile
                        Try
                            g_cnControl.Close()
                            g_cnControl = New OleDbConnection(l_sConnString)
                            g_cnControl.Open()
                        Catch Ex As Exception
                            MsgBox(Ex.Message & Space(6), vbCritical, "ATC")
                            Call ExitForm()
                            Me.Dispose()
                            Exit Sub
                        End Try
                    End If

                    ' The flag is raised only around the ShowTabPage calls and cleared right
                    ' after, so any added tab calls belong between these two lines.
                    m_flgExitTabChanged = True
                    If f_sDatabaseFile = (Application.StartupPath & "\ARController_53.mdb") Then
                        cmdDBWrite.Enabled = True
                        cmdDelete.Enabled = True

                        ShowTabPage(SSTabMain, TabController, 0)
                        ShowTabPage(SSTabMain, TabRTTrend, 3)

                    Else
                        ' When neither the last file nor the new one is the main file, the tabs
                        ' are shown here and hidden again further down.
                        If m_sLastDBFile <> (Application.StartupPath & "\ARController_53.mdb") Then
                            ShowTabPage(SSTabMain, TabController, 0)
                            ShowTabPage(SSTabMain, TabRTTrend, 3)

                        End If
                    End If
                    m_flgExitTabChanged = False

                    Try
                        ' m_flgDBFileChanged must be set before ResetCategory runs; ResetCategory
                        ' runs on every accepted open.
                        If m_sLastDBFile <> f_sDatabaseFile Then
                            m_flgDBFileChanged = True
                        End If
                        Call ResetCategory()
                    Catch Ex As Exception
                        MsgBox(Ex.Message & Space(6), vbCritical, "ATC")
                        ExitForm()
                        Me.Dispose()
                        Exit Sub
                    End Try

                    ' Only the main controller file runs the monitor and display timers. Any other
                    ' file stops them, clears the polling status, disables write and delete, and
                    ' hides the controller and trend tabs.
                    If f_sDatabaseFile = (Application.StartupPath & "\ARController_53.mdb") Then
                        TimerMonitor.Enabled = True
                        TimerDisplay.Enabled = True
                    ElseIf f_sDatabaseFile <> (Application.StartupPath & "\ARController_53.mdb") Then
                        TimerMonitor.Enabled = False
                        TimerDisplay.Enabled = False
                        StatusPolling.Text = ""
                        StatusPolling.Image = Image16.Images(1)
                        cmdDBWrite.Enabled = False
                        cmdDelete.Enabled = False
                        'un-display Controller & RT Trend Page'
                        HideTabPage(SSTabMain, TabController)
                        HideTabPage(SSTabMain, TabRTTrend)

                        ' A running real-time trend is stopped in full: the main switch and alarm
                        ' are turned off, and all 8 pens have their 10 lights greyed and
                        ' percentages zeroed.
                        If TimerRealTime.Enabled = True Then
                            TimerRealTime.Enabled = False
                            m_flgMainSwitchOnOff = False
                            cmdMainSwitch.Image = Image16.Images(5)
                            TimerAlarm.Enabled = False
                            m_flgMainAlarmOnOff = False
                            cmdMainAlarm.Image = Image16.Images(7)
                            'LED Display Initialization
                            lblRTStatus.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                            lblRTStatusII.Text = LoadLangString("0153") & " : " & LoadLangString("0271")
                            For Tmp As Integer = 1 To 8
                                lblPercentLeft(Tmp).Text = 0
                                For k As Integer = 0 To 9
                                    arrLight(Tmp)(k).BackColor = Color.FromArgb(230, 230, 230)
                                Next k
                                ' Alarm images and flags are reset only for pens whose switch is
                                ' on.
                                If arrSwitch(Tmp) Then
                                    cmdAlarm(Tmp).Image = Image16.Images(9)
                                    arrAlarm(Tmp) = False
                                End If
                            Next Tmp
                        End If
                        ' TimerRealTime is off by this point on every path, so each switch shows
                        ' image 5 and arrSwitch is False.
                        ' The pens' labels and switches exist once the Realtime Trends tab has been shown.
                        If m_flgTabRTTrendLoaded Then
                        For Tmp As Integer = 1 To 8
                            If lblDataRight(Tmp).Text = "None" Then
                                cmdSwitch(Tmp).Image = Image16.Images(5)
                                arrSwitch(Tmp) = False
                            Else
                                cmdSwitch(Tmp).Image = IIf(TimerRealTime.Enabled, Image16.Images(4), Image16.Images(5))
                                arrSwitch(Tmp) = TimerRealTime.Enabled
                            End If
                        Next Tmp
                        End If
                    End If
                    ' This must follow every comparison with m_sLastDBFile above, because it
                    ' becomes the baseline for the next open.
                    m_sLastDBFile = f_sDatabaseFile
					
					Dim dtTables As DataTable
					
					'Clear Grid Layout'
                    dtTables = CType(GridDatabase.DataSource, DataTable)
                    ' Rows are removed from the last index down, so each RemoveAt leaves the
                    ' indexes of the rows still to be visited unchanged. The grid ends empty until
                    ' a new query fills it.
                    For icount As Long = dtTables.Rows.Count - 1 To 0 Step -1
                        dtTables.Rows.RemoveAt(icount)
                    Next
                    
                End If
            End If
        End With
    End Sub

    Private Sub GridDatabase_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellClick
        ' Clicks on the column header row report RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellDoubleClick
        ' Header double-clicks (RowIndex -1) are ignored, as in the single-click handler.
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.CellEnter
        ' Entering any cell selects its whole row, so keyboard moves keep a full row highlighted.
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub

    Private Sub GridDatabase_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridDatabase.RowEnter
        ' The counter is 1-based. For example, RowIndex 4 in a grid of 20 rows shows "5 / 20".
        lblRecords.Text = LoadLangString("0215") & " : " & e.RowIndex + 1 & " / " & GridDatabase.RowCount
        GridDatabase.Rows(e.RowIndex).Selected = True
    End Sub
End Class
