' Fills and decorates the database grid for the DatabaseForm3 form, handles the analog-flag grid,
' and closes the form. Each Query routine runs its SQL on the shared g_cnControl connection twice.
' The first run only tests for rows, and the second fills a DataSet bound to GridDatabase. Fixed
' columns 0 to 8 are then sized, and rows whose status is "Disconnected" turn red. The digital and
' analog variants also name a run of value columns after tags and show only tags of the selected
' category. Clicks on the analog-flag grid open frmTagInformation, and ExitForm gives control back
' to the opening form and closes g_cnControl, so any later query needs that connection opened
' again.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Even-numbered columns hold the tag cells; odd columns and the header row (RowIndex -1) are
    ''' ignored, matching the hint shown by CellMouseMove.
    ''' </summary>
    Private Sub GridAnalogFlagDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogFlagDisplay.CellDoubleClick
        Dim strTemp As String
        Dim iTemp As Integer, iColumnIndex As Integer, iRowIndex As Integer

        iColumnIndex = e.ColumnIndex
        iRowIndex = e.RowIndex

        If iColumnIndex Mod 2 <> 0 OrElse iRowIndex < 0 Then
            Exit Sub
        End If

        ' In tag display mode the cell text is the tag itself, and the address is taken from it;
        ' otherwise the address is computed from the cell's position.
        If cboDisplayAFlag.Text = m_sTag Then
            frmTagInformation.f_strTag = sender.Item(iColumnIndex, iRowIndex).Value

            strTemp = sender.item(iColumnIndex, iRowIndex).value
            ' A "RAM" tag maps to its number plus 7000, so "RAM12" gives 7012. Any other tag loses
            ' its first two characters, so "AM300" gives "300".
            If Mid(strTemp, 1, 3) = "RAM" Then
                strTemp = Val(Mid(strTemp, 4)) + 7000
            Else
                strTemp = Mid(strTemp, 3)
            End If

            frmTagInformation.txtAddress.Text = strTemp

        Else
            ' Each row holds eight flags across its even columns, so the index is row * 8 + column
            ' / 2. For example, row 3, column 4 gives 24 + 2 = 26; the division is exact because
            ' only even columns get here.
            iTemp = iRowIndex * 8 + (iColumnIndex / 2)
            ' The bottom option moves the range up by 256, so row 3, column 4 becomes 282 and the
            ' tag "AM282".
            If optAnalogFlagBottom.Checked = True Then
                iTemp = iTemp + 256
            End If

            frmTagInformation.f_strTag = "AM" & iTemp
            frmTagInformation.txtAddress.Text = iTemp
        End If

        frmTagInformation.f_strNum = m_sSNum

        ' ShowDialog blocks until frmTagInformation closes, so f_flgIOUpdate is read only after
        ' the user is done with the dialog.
        frmTagInformation.ShowDialog()

        ' When f_flgIOUpdate is set, m_flgAFlagRefresh requests a reload of the analog flags.
        If f_flgIOUpdate = True Then
            m_flgAFlagRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' Clears both status texts so the hint set by CellMouseMove does not outlive the cell.
    ''' </summary>
    Private Sub GridAnalogFlagDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogFlagDisplay.CellMouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridAnalogFlagDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridAnalogFlagDisplay.CellMouseMove
        Dim rowIndex As Integer, columnIndex As Integer
        columnIndex = e.ColumnIndex
        rowIndex = e.RowIndex

        ' The hint is shown only on even columns, the same ones the double-click handler acts on.
        If (columnIndex Mod 2 = 0) Then
            Status2.Text = LoadLangString("0233") 'Double click to view / change data
        Else
            Status2.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Resets this form's load and open flags and re-enables the main refresh menu and toolbar. It
    ''' then restores the controls of whichever form opened it, and g_cnControl is closed on both
    ''' paths.
    ''' </summary>
    Private Sub ExitForm()
        m_flgLoadHasDone = False
        g_flgFormDBControllerIsOpen = False
        frmMainMDI.MenuItemRefresh.Enabled = True
        frmMainMDI.ToolbarRefresh.Enabled = True
        ' Opened by frmMain (its cmdDBController_Click), what that disabled comes back there
        ' instead, and ControllerCalibrationForm is left alone.
        If TypeOf g_frmActiveForm Is frmMain Then
            ' Same rule as the calibration-form branch below: on Ethernet, only a "TCP_RTU" client
            ' enables Wi-Fi settings; otherwise, only station 0 does.
            frmMain.cmdWiFiSettings.Enabled = If(g_isEthernetConnected, g_strClientType = "TCP_RTU", f_iStation = 0)
            ' The baud rate is passed on, and the connection is closed before returning, so the
            ' calibration-form restore below is skipped.
            frmMain.DBControllerClosed(f_iBaudRate)
            g_cnControl.Close()
            Exit Sub
        End If
        ' Re-enables the calibration form's date, time, RTC sync and database buttons.
        ControllerCalibrationForm.cboYear.Enabled = True
        ControllerCalibrationForm.cboMonth.Enabled = True
        ControllerCalibrationForm.cboDay.Enabled = True
        ControllerCalibrationForm.txtHour.Enabled = True
        ControllerCalibrationForm.txtMin.Enabled = True
        ControllerCalibrationForm.txtSec.Enabled = True
        ControllerCalibrationForm.cmdSyncRTC.Enabled = True
        ControllerCalibrationForm.cmdDBController.Enabled = True
        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Then
                ControllerCalibrationForm.cmdWiFiSettings.Enabled = True
            End If
        Else
            If f_iStation = 0 Then
                ControllerCalibrationForm.cmdWiFiSettings.Enabled = True
            End If
        End If

        ' Blocks the UI thread for the time Delay gives for this baud rate, before the tree and
        ' the search and display timers are switched back on.
        System.Threading.Thread.Sleep(Delay(f_iBaudRate))
        frmTree.TreeView1.Enabled = True
        ControllerCalibrationForm.TimerSearch1188.Enabled = True
        frmMainMDI.TimerDisplay.Enabled = True
        g_cnControl.Close()
    End Sub

    ''' <summary>
    ''' Shows sSql's result with nine sized columns and column 9 hidden. The indexing assumes the
    ''' query returns at least ten columns.
    ''' </summary>
    Private Sub QuerySysInfo(ByVal sSql As String)
        Dim dsData As New DataSet
        Dim cmdX As OleDb.OleDbCommand
        Dim daX As OleDb.OleDbDataAdapter
        Dim drCheck As OleDb.OleDbDataReader
        Dim GridView As System.Windows.Forms.DataGridView
        Dim i As Integer
        Dim bColor As Color

        'Check Record
        cmdX = New OleDb.OleDbCommand(sSql, g_cnControl)
        ' This reader only tests for rows: a light-gray grid means data and white means none. It
        ' is closed before the adapter reuses the same connection.
        drCheck = cmdX.ExecuteReader
        If drCheck.HasRows = False Then
            bColor = Color.White
        Else
            bColor = Color.LightGray
        End If
        drCheck.Close()

        daX = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        ' The query runs a second time here, and the table name "Rock" is what the DataSource
        ' binding below looks up.
        Call daX.Fill(dsData, "Rock")

        GridView = GridDatabase
        ' Rebinding regenerates the columns, which is why widths and headers are set again on
        ' every call.
        GridView.DataSource = dsData.Tables("Rock")

        With GridView
            .Columns.Item(0).Width = 80
            .Columns.Item(1).Width = 65
            .Columns.Item(2).Width = 40
            .Columns.Item(3).Width = 70
            .Columns.Item(4).Width = 205
            .Columns.Item(4).HeaderText = "Serial Number"
            .Columns.Item(5).Width = 40
            .Columns.Item(5).HeaderCell.Style.Font = g_fFontC8
            .Columns.Item(6).Width = 90 '***
            .Columns.Item(7).Width = 85
            .Columns.Item(8).Width = 90 '***
            .Columns.Item(9).Visible = False

            .GridColor = bColor

            .Refresh()

            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1 Step 1

                    ' Column 6 is the status column. "Disconnected" rows turn red, and every other
                    ' row is reset to black, since row styles would otherwise keep the earlier
                    ' colour.
                    If .Rows(i).Cells(6).Value = "Disconnected" Then 'Status
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If

                Next

                ' Reports the first of N records as "1 / N", or "0 / 0" when the result is empty.
                lblRecords.Text = LoadLangString("0215") & " : " & "1 / " & .RowCount

            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If

        End With

    End Sub

    ''' <summary>
    ''' Same flow as QuerySysInfo, plus value columns from 9 onward named sHead followed by a number
    ''' that starts at iStartIndex. The query must return at least iCount + 1 columns.
    ''' </summary>
    Private Sub QueryDigital(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim dsData As New DataSet
        Dim cmdX As OleDb.OleDbCommand
        Dim daX As OleDb.OleDbDataAdapter
        Dim drCheck As OleDb.OleDbDataReader
        Dim GridView As System.Windows.Forms.DataGridView
        Dim i As Integer, ii As Integer, iCount As Integer, iColumn As Integer, iHeadTextIndex As Integer
        Dim bColor As Color

        'Check Record
        cmdX = New OleDb.OleDbCommand(sSql, g_cnControl)
        drCheck = cmdX.ExecuteReader
        If drCheck.HasRows = False Then
            bColor = Color.White
        Else
            bColor = Color.LightGray
        End If
        drCheck.Close()

        daX = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        Call daX.Fill(dsData, "Rock")

        GridView = GridDatabase
        GridView.DataSource = dsData.Tables("Rock")

        With GridView
            .Columns.Item(0).Width = 80
            .Columns.Item(1).Width = 65
            .Columns.Item(2).Width = 40
            .Columns.Item(3).Width = 70
            .Columns.Item(4).Width = 205
            .Columns.Item(4).HeaderText = "Serial Number"
            .Columns.Item(5).Width = 40
            .Columns.Item(6).Width = 90 '***
            .Columns.Item(7).Width = 85
            .Columns.Item(8).Width = 90 '***

            ' A shift-register selection uses columns 9 to 24 (16 values), and any other selection
            ' uses columns 9 to 72 (64 values).
            iCount = IIf(InStr(lblSelection.Text, sShiftRegister) > 0, 24, 72)

            For i = 9 To iCount
                ' Column 9 gets iStartIndex, so with iStartIndex 64 and head "Q", column 9 is
                ' "Q64" and column 72 is "Q127".
                iHeadTextIndex = iStartIndex + i - 9
                .Columns.Item(i).HeaderText = sHead & iHeadTextIndex
                .Columns.Item(i).Resizable = DataGridViewTriState.False

                If sHead = "RM" Then
                    .Columns.Item(i).Width = 50
                Else
                    .Columns.Item(i).Width = 40
                End If

                ' Among the heads I, Q, M and RM, only "I" headers contain "I", so only inputs get
                ' g_fFontC8. The font follows the tag name because any alias is set later.
                If InStr(.Columns.Item(i).HeaderText, "I") > 0 Then
                    .Columns.Item(i).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns.Item(i).HeaderCell.Style.Font = g_fFontA8
                End If

                ' With "All", every value column shows. Otherwise a column stays hidden unless the
                ' matching tag array has an entry for this head and number whose category equals
                ' m_sDBMainID & m_sDBSubID.
                If cboMCateDB.Text = "All" Then
                    .Columns.Item(i).Visible = True

                Else
                    .Columns.Item(i).Visible = False

                    If sHead = "I" Then
                        For ii = 0 To UBound(m_arrDBTagDI)
                            ' The first entry matching both category and tag makes the column
                            ' visible. In alias display mode, the header becomes the alias,
                            ' widened to 60 and resizable.
                            If m_arrDBTagDI(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagDI(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagDI(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "Q" Then
                        'Check
                        For ii = 0 To UBound(m_arrDBTagDQ)
                            ' Same matching rule as the input branch, applied to the output tag
                            ' array.
                            If m_arrDBTagDQ(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagDQ(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagDQ(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "M" Then
                        For ii = 0 To UBound(m_arrDBTagDFlag)
                            ' Same matching rule, applied to the flag tag array.
                            If m_arrDBTagDFlag(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagDFlag(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagDFlag(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "RM" Then
                        'Check
                        For ii = 0 To UBound(m_arrDBTagDFlagRM)
                            ' Same matching rule, applied to the RM tag array. A head other than
                            ' I, Q, M or RM leaves every value column hidden in filtered mode.
                            If m_arrDBTagDFlagRM(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagDFlagRM(ii).Tags = (sHead & iHeadTextIndex) Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagDFlagRM(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    End If

                End If

            Next

            ' Grid colour and status colouring follow the same rules as in QuerySysInfo.
            .GridColor = bColor

            .Refresh()

            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1 Step 1

                    If .Rows(i).Cells(6).Value = "Disconnected" Then 'Status
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If

                Next

                ' The record count label uses the same "1 / N" or "0 / 0" format as QuerySysInfo.
                lblRecords.Text = LoadLangString("0215") & " : " & "1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If

        End With

    End Sub

    ''' <summary>
    ''' Analog counterpart of QueryDigital, with the same binding, naming and category filter, but
    ''' with analog widths and ranges.
    ''' </summary>
    Private Sub QueryAnalog(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim dsData As New DataSet
        Dim cmdX As OleDb.OleDbCommand
        Dim daX As OleDb.OleDbDataAdapter
        Dim drCheck As OleDb.OleDbDataReader
        Dim GridView As System.Windows.Forms.DataGridView
        Dim i As Integer, ii As Integer, iCount As Integer, iColumn As Integer, iHeadTextIndex As Integer
        Dim bColor As Color

        'Check Record
        cmdX = New OleDb.OleDbCommand(sSql, g_cnControl)
        drCheck = cmdX.ExecuteReader
        If drCheck.HasRows = False Then
            bColor = Color.White
        Else
            bColor = Color.LightGray
        End If
        drCheck.Close()

        daX = New OleDb.OleDbDataAdapter(sSql, g_cnControl)
        Call daX.Fill(dsData, "Rock")

        GridView = GridDatabase
        GridView.DataSource = dsData.Tables("Rock")

        With GridView
            .Columns.Item(0).Width = 80
            .Columns.Item(1).Width = 65
            .Columns.Item(2).Width = 40
            .Columns.Item(3).Width = 70
            .Columns.Item(4).Width = 205
            .Columns.Item(4).HeaderText = "Serial Number"
            .Columns.Item(5).Width = 40
            .Columns.Item(6).Width = 90 '***
            .Columns.Item(7).Width = 85
            .Columns.Item(8).Width = 90 '***

            ' When the selection contains the output label (spaces removed), only columns 9 to 40
            ' (32 values) are named; otherwise columns 9 to 72 (64 values) are.
            iCount = IIf(InStr(lblSelection.Text, EliminateSpace(sOutput)) > 0, 40, 72)

            For i = 9 To iCount
                iHeadTextIndex = iStartIndex + i - 9
                .Columns.Item(i).HeaderText = sHead & iHeadTextIndex
                .Columns.Item(i).Resizable = DataGridViewTriState.False

                ' RAM columns are 60 wide and other analog columns 55, before any alias widens a
                ' column to 60.
                If sHead = "RAM" Then
                    .Columns.Item(i).Width = 60
                Else
                    .Columns.Item(i).Width = 55
                End If

                ' Among AI, AQ, AM and RAM, only "AI" contains "I", so analog inputs get g_fFontC8
                ' and the rest g_fFontA8.
                If InStr(.Columns.Item(i).HeaderText, "I") > 0 Then
                    .Columns.Item(i).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns.Item(i).HeaderCell.Style.Font = g_fFontA8
                End If

                If cboMCateDB.Text = "All" Then
                    .Columns.Item(i).Visible = True
                Else
                    .Columns.Item(i).Visible = False
                    ' Each head searches its own tag array. The first entry whose category and tag
                    ' both match shows the column, and in alias mode it also takes the alias as
                    ' its header.
                    If sHead = "AI" Then
                        For ii = 0 To UBound(m_arrDBTagAI)
                            If m_arrDBTagAI(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagAI(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagAI(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "AQ" Then
                        'Check
                        For ii = 0 To UBound(m_arrDBTagAQ)
                            If m_arrDBTagAQ(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagAQ(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagAQ(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "AM" Then
                        For ii = 0 To UBound(m_arrDBTagAFlag)
                            If m_arrDBTagAFlag(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagAFlag(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagAFlag(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    ElseIf sHead = "RAM" Then
                        'Check
                        For ii = 0 To UBound(m_arrDBTagAFlagRAM)
                            ' RAM tags are matched the same way. A head outside these four leaves
                            ' every value column hidden when a category filter is active.
                            If m_arrDBTagAFlagRAM(ii).Category = m_sDBMainID & m_sDBSubID AndAlso m_arrDBTagAFlagRAM(ii).Tags = (sHead & iHeadTextIndex) Then

                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns.Item(i).HeaderText = m_arrDBTagAFlagRAM(ii).sAlias
                                    .Columns.Item(i).Resizable = DataGridViewTriState.True
                                    .Columns.Item(i).Width = 60
                                End If

                                .Columns.Item(i).Visible = True

                                Exit For
                            End If
                        Next

                    End If

                End If

            Next

            .GridColor = bColor

            .Refresh()

            If .RowCount > 0 Then
                For i = 0 To .RowCount - 1 Step 1

                    ' Status column 6 again decides the colour: "Disconnected" rows red, all
                    ' others black.
                    If .Rows(i).Cells(6).Value = "Disconnected" Then 'Status
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Black
                    End If

                Next

                ' The record label follows the same "1 / N" or "0 / 0" format as the other
                ' queries.
                lblRecords.Text = LoadLangString("0215") & " : " & "1 / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : 0 / 0"
            End If

        End With

    End Sub

End Class
