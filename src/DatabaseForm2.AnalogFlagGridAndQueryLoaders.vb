' Drives the database form's analog flag grid and the loaders that fill GridDatabase from SQL.
' Double-clicking an even column of the flag grid opens the tag information dialog for that cell's
' address, and marks the flag view for refresh if f_flgIOUpdate is true afterwards. Each query
' routine runs its SQL twice on the shared g_cnControl connection: first through a reader only to
' choose the grid line colour, then through an adapter that fills a "Rock" table bound to the
' grid. It then sizes, heads and hides columns and paints disconnected rows red. ExitForm restores
' controls on other forms and closes g_cnControl, so the loaders can only work while that
' connection is open.
Imports System
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Security
Imports System.Data.OleDb

Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Joined with m_sDBSubID, this forms the category key that the loaders compare with each tag's
    ''' Category when cboMCateDB is not "All".
    ''' </summary>
    Private m_sDBMainID As String
    Private m_sDBSubID As String

    'Analog Flag Display
    Private Sub GridAnalogFlagDisplay_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogFlagDisplay.CellDoubleClick
        Dim iCol As Integer = e.ColumnIndex
        Dim iRow As Integer = e.RowIndex
        Dim iAddress As Integer

        ' Only even columns hold tags, and RowIndex is -1 on the header row, so odd columns and
        ' header clicks do nothing.
        If (iCol Mod 2 = 0) AndAlso iRow >= 0 Then
            ' When tag names are displayed, the cell text is the tag itself and the address is
            ' everything after its first two characters, so "AM300" gives "300".
            If cboDisplayAFlag.Text = m_sTag Then
                With frmTagInformation
                    .f_strTag = sender.Item(iCol, iRow).Value
                    .txtAddress.Text = Mid(sender.item(iCol, iRow).value, 3)
                End With
            Else
                ' The address is computed from the cell position, eight addresses per row and one
                ' per even column, so row 3, column 4 gives 3*8+4/2 = 26. Because iCol is even,
                ' the / division is exact. The bottom option adds 256, turning 26 into 282.
                iAddress = iRow * 8 + iCol / 2
                If optAnalogFlagBottom.Checked = True Then
                    iAddress = iAddress + 256
                End If
                frmTagInformation.f_strTag = "AM" & iAddress
                frmTagInformation.txtAddress.Text = iAddress
            End If
        Else
            Exit Sub
        End If

        ' ShowDialog is modal, so the refresh check below runs only after the dialog has closed.
        frmTagInformation.f_strNum = m_sSNum
        frmTagInformation.ShowDialog()

        ' A true f_flgIOUpdate after the dialog closes raises m_flgAFlagRefresh so the analog flag
        ' view is reloaded.
        If f_flgIOUpdate = True Then
            m_flgAFlagRefresh = True
        End If
    End Sub

    ''' <summary>
    ''' Clears both status fields so the tag hint from CellMouseMove does not stay after the pointer
    ''' leaves the cell.
    ''' </summary>
    Private Sub GridAnalogFlagDisplay_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridAnalogFlagDisplay.CellMouseLeave
        StatusMessage.Text = ""
        Status2.Text = ""
    End Sub

    Private Sub GridAnalogFlagDisplay_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GridAnalogFlagDisplay.CellMouseMove
        Dim iCol As Integer = e.ColumnIndex
        Dim iRow As Integer = e.RowIndex

        ' The hint follows the same even-column rule as the double-click handler. Because RowIndex
        ' is not checked here, it also appears over even header cells.
        If iCol Mod 2 = 0 Then
            Status2.Text = LoadLangString("0233")
        Else
            Status2.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Tears down the form's session. It clears the loaded and open flags and re-enables the
    ''' refresh menu and toolbar, the calibration form's date, time, sync and database buttons, the
    ''' tree, and the timers.
    ''' </summary>
    Private Sub ExitForm()
        m_flgLoadHasDone = False
        g_flgFormDBControllerIsOpen = False
        frmMainMDI.MenuItemRefresh.Enabled = True
        frmMainMDI.ToolbarRefresh.Enabled = True
        ControllerCalibrationForm.cboYear.Enabled = True
        ControllerCalibrationForm.cboMonth.Enabled = True
        ControllerCalibrationForm.cboDay.Enabled = True
        ControllerCalibrationForm.txtHour.Enabled = True
        ControllerCalibrationForm.txtMin.Enabled = True
        ControllerCalibrationForm.txtSec.Enabled = True
        ControllerCalibrationForm.cmdSyncRTC.Enabled = True
        ControllerCalibrationForm.cmdDBController.Enabled = True
        ' WiFi settings come back only for an Ethernet link whose client type is "TCP_RTU", or for
        ' a non-Ethernet link on station 0. In every other case the button keeps its current
        ' state.
        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Then
                ControllerCalibrationForm.cmdWiFiSettings.Enabled = True
            End If
        Else
            If f_iStation = 0 Then
                ControllerCalibrationForm.cmdWiFiSettings.Enabled = True
            End If
        End If
        ' Blocks the UI thread for the period that Delay gives for the current baud rate before
        ' the tree and the search and display timers start again.
        Threading.Thread.Sleep(Delay(f_iBaudRate))
        frmTree.TreeView1.Enabled = True
        ControllerCalibrationForm.TimerSearch1188.Enabled = True

        frmMainMDI.TimerDisplay.Enabled = True
        ' The shared connection is closed last. Any query run after this fails until g_cnControl
        ' is opened again.
        g_cnControl.Close()
    End Sub


    ''' <summary>
    ''' Runs sSql as given and shows the system-information result. The statement must return at
    ''' least 38 columns, because columns 0 to 37 are addressed by index and a shorter result throws
    ''' when a missing column is reached.
    ''' </summary>
    Private Sub QuerySysInfo(ByVal sSql As String)
        Dim iRow, iCol As Integer
        Dim cmdSel As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dsData As New DataSet
        Dim clRGB As Color
        cmdSel = New OleDbCommand(sSql, g_cnControl)
        ' This first execution only tests HasRows: an empty result gives white grid lines, and any
        ' rows give light gray.
        Dim oReader As OleDb.OleDbDataReader = cmdSel.ExecuteReader

        If oReader.HasRows = False Then
            clRGB = White
        Else
            clRGB = LightGray
        End If

        ' The reader is closed before the adapter runs the same statement again on the same
        ' connection.
        oReader.Close()

        da = New OleDbDataAdapter(sSql, g_cnControl)

        da.Fill(dsData, "Rock")

        With GridDatabase
            .DataSource = dsData.Tables("Rock")

            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(5).HeaderCell.Style.Font = g_fFontC8
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Width = 70
            .Columns(10).Width = 60

            .Columns(11).Width = 100
            .Columns(11).HeaderCell.Style.Font = g_fFontC8
            .Columns(12).Width = 70
            .Columns(12).HeaderText = "Temp (°C)"
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            .Columns(15).Visible = False
            .Columns(16).Width = 70
            .Columns(16).HeaderText = "System" & vbCrLf & "Status 1"
            .Columns(17).Width = 70
            .Columns(17).HeaderText = "System" & vbCrLf & "Status 2"
            .Columns(18).Width = 70
            .Columns(18).HeaderText = "Min Hist" & vbCrLf & "Temp (°C)"
            .Columns(19).Width = 70
            .Columns(19).HeaderText = "Max Hist" & vbCrLf & "Temp (°C)"
            .Columns(20).Visible = False
            .Columns(21).Visible = False
            .Columns(22).Width = 70
            .Columns(22).HeaderText = "LCM Ctrl" & vbCrLf & "Register"
            .Columns(23).Width = 70
            .Columns(23).HeaderText = "Controller" & vbCrLf & "Fault"
            .Columns(24).Width = 85
            .Columns(24).HeaderText = "Scan Cycle" & vbCrLf & "Time (ms)"
            .Columns(25).Width = 85
            .Columns(25).HeaderText = "Scan Time" & vbCrLf & "Flag"
            .Columns(26).Width = 70
            .Columns(26).HeaderText = "Power on" & vbCrLf & "Hours (hr)"
            .Columns(27).Width = 70
            .Columns(27).HeaderText = "Power on" & vbCrLf & "Count"
            .Columns(28).Width = 70
            .Columns(28).HeaderText = "Download" & vbCrLf & "Number"
            .Columns(29).Width = 70
            .Columns(30).Width = 100
            .Columns(30).HeaderCell.Style.Font = g_fFontC8
            .Columns(31).Width = 200
            .Columns(32).Width = 100
            .Columns(33).Width = 55
            .Columns(33).HeaderText = "Device" & vbCrLf & "ID"
            .Columns(33).HeaderCell.Style.Font = g_fFontC8
            .Columns(34).Width = 50
            .Columns(34).HeaderText = "Local" & vbCrLf & "Port"
            .Columns(35).Width = 50
            .Columns(35).HeaderText = "Remote" & vbCrLf & "Port"
            .Columns(36).Width = 120

            ' The range 37 to 37 hides exactly one column, the last one addressed.
            For iCol = 37 To 37
                .Columns(iCol).Visible = False
            Next
            .GridColor = clRGB
            .Refresh()

            ' Rows whose column 6 reads "Disconnected" are drawn in red and all others in black.
            If .RowCount > 0 Then
                For iRow = 0 To .RowCount - 1
                    If .Rows(iRow).Cells(6).Value = "Disconnected" Then
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next

                ' When rows exist, the record label always shows 1 as the current position over
                ' the row count; an empty result shows 0 / 0.
                lblRecords.Text = LoadLangString("0215") & " : " & "1" & " / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : " & "0" & " / " & "0"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Loads a digital result into GridDatabase. sHead is the tag prefix written into column
    ''' headers, and iStartIndex is the tag number given to column 12. The first twelve columns are
    ''' sized as in QuerySysInfo.
    ''' </summary>
    Private Sub QueryDigital(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim iRow, iCol, iTagStart, iTag As Integer
        Dim cmdSel As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dsData As New DataSet
        Dim clRGB As Color
        Dim bFlag As Boolean

        cmdSel = New OleDbCommand(sSql, g_cnControl)
        Dim oReader As OleDb.OleDbDataReader = cmdSel.ExecuteReader

        If oReader.HasRows = False Then
            clRGB = White
        Else
            clRGB = LightGray
        End If

        oReader.Close()

        da = New OleDbDataAdapter(sSql, g_cnControl)

        da.Fill(dsData, "Rock")

        With GridDatabase
            .DataSource = dsData.Tables("Rock")

            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .Columns(11).Width = 100
            .Columns(11).HeaderCell.Style.Font = g_fFontC8

            ' With sShiftRegister in the selection label, tag columns run from 12 to 27 (16 tags).
            ' Otherwise they run from 12 to 75 (64 tags), and the result must hold that many
            ' columns.
            iTagStart = IIf(InStr(lblSelection.Text, sShiftRegister) > 0, 27, 75)

            For iCol = 12 To iTagStart
                ' Tag number = start index plus the offset from column 12, so with sHead "Q" and
                ' iStartIndex 0, column 12 becomes Q0 and column 75 becomes Q63.
                iTag = iStartIndex + iCol - 12
                .Columns(iCol).HeaderText = sHead & iTag
                .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.False
                .Columns(iCol).Width = 40
                ' Headers containing "I" use g_fFontC8 and all others use g_fFontA8. The font is
                ' chosen before any alias replaces the header text.
                If InStr(.Columns(iCol).HeaderText, "I") > 0 Then
                    .Columns(iCol).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns(iCol).HeaderCell.Style.Font = g_fFontA8
                End If
                ' "All" shows every tag column. Any other category first hides the column, and it
                ' reappears only if the array for its prefix has an entry whose Category equals
                ' m_sDBMainID & m_sDBSubID and whose Tags equals the header. Prefixes other than
                ' "I", "Q" and "M" therefore leave the column hidden.
                If cboMCateDB.Text = "All" Then
                    .Columns(iCol).Visible = True
                Else
                    .Columns(iCol).Visible = False

                    If sHead = "I" Then
                        For i = 0 To UBound(m_arrDBTagDI)
                            ' Only the first matching entry counts, because Exit For leaves the
                            ' search once one is found.
                            bFlag = (m_arrDBTagDI(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagDI(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                ' In alias display mode, a matched column takes the alias as its
                                ' header, becomes resizable and widens from 40 to 60.
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagDI(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    ElseIf sHead = "Q" Then
                        For i = 0 To UBound(m_arrDBTagDQ)
                            bFlag = (m_arrDBTagDQ(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagDQ(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagDQ(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    ElseIf sHead = "M" Then
                        For i = 0 To UBound(m_arrDBTagDFlag)
                            bFlag = (m_arrDBTagDFlag(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagDFlag(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagDFlag(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    End If
                End If
            Next iCol

            ' Line colour, row colouring and the record label follow the same rules as in
            ' QuerySysInfo.
            .GridColor = clRGB
            .Refresh()

            If .RowCount > 0 Then
                For iRow = 0 To .RowCount - 1
                    If .Rows(iRow).Cells(6).Value = "Disconnected" Then
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next

                lblRecords.Text = LoadLangString("0215") & " : " & "1" & " / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : " & "0" & " / " & "0"
            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads an analog result into GridDatabase the same way QueryDigital does, but for "AI", "AQ"
    ''' and "AM" tags. Its tag columns default to 55 wide instead of 40.
    ''' </summary>
    Private Sub QueryAnalog(ByVal sSql As String, ByVal sHead As String, ByVal iStartIndex As Integer)
        Dim iRow, iCol, iTagStart, iTag As Integer
        Dim cmdSel As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim dsData As New DataSet
        Dim clRGB As Color
        Dim bFlag As Boolean

        cmdSel = New OleDbCommand(sSql, g_cnControl)
        Dim oReader As OleDb.OleDbDataReader = cmdSel.ExecuteReader

        If oReader.HasRows = False Then
            clRGB = White
        Else
            clRGB = LightGray
        End If

        oReader.Close()

        da = New OleDbDataAdapter(sSql, g_cnControl)

        da.Fill(dsData, "Rock")

        With GridDatabase
            .DataSource = dsData.Tables("Rock")

            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .Columns(11).Width = 100
            .Columns(11).HeaderCell.Style.Font = g_fFontC8

            ' If the selection label contains sOutput with its spaces removed, tag columns run
            ' from 12 to 43 (32 tags). Otherwise they run from 12 to 75 (64 tags), so with "AM"
            ' and iStartIndex 256 column 12 is AM256 and column 75 is AM319.
            iTagStart = IIf(InStr(lblSelection.Text, EliminateSpace(sOutput)) > 0, 43, 75)

            For iCol = 12 To iTagStart
                iTag = iStartIndex + iCol - 12
                .Columns(iCol).HeaderText = sHead & iTag
                .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.False
                .Columns(iCol).Width = 55
                ' Every "AI" header contains "I" and gets g_fFontC8, while "AQ" and "AM" headers
                ' get g_fFontA8.
                If InStr(.Columns(iCol).HeaderText, "I") > 0 Then
                    .Columns(iCol).HeaderCell.Style.Font = g_fFontC8
                Else
                    .Columns(iCol).HeaderCell.Style.Font = g_fFontA8
                End If
                If cboMCateDB.Text = "All" Then
                    .Columns(iCol).Visible = True
                Else
                    ' Any other category hides the column until a matching tag entry is found. An
                    ' alias shrinks nothing here: matched columns are set to 60, only slightly
                    ' wider than the 55 default.
                    .Columns(iCol).Visible = False

                    If sHead = "AI" Then
                        For i = 0 To UBound(m_arrDBTagAI)
                            bFlag = (m_arrDBTagAI(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagAI(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagAI(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    ElseIf sHead = "AQ" Then
                        For i = 0 To UBound(m_arrDBTagAQ)
                            bFlag = (m_arrDBTagAQ(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagAQ(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagAQ(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    ElseIf sHead = "AM" Then
                        ' Analog flag tags are matched against m_arrDBTagAFlag with the same
                        ' category and tag key as the input and output arrays, first match only.
                        For i = 0 To UBound(m_arrDBTagAFlag)
                            bFlag = (m_arrDBTagAFlag(i).Category = m_sDBMainID & m_sDBSubID) AndAlso (m_arrDBTagAFlag(i).Tags = sHead & iTag)
                            If bFlag = True Then
                                If cboDisplayDB.Text = m_sAlias Then
                                    .Columns(iCol).HeaderText = m_arrDBTagAFlag(i).sAlias
                                    .Columns(iCol).Resizable = Windows.Forms.DataGridViewTriState.True
                                    .Columns(iCol).Width = 60
                                End If
                                .Columns(iCol).Visible = True
                                Exit For
                            End If
                        Next i
                    End If
                End If
            Next iCol

            ' The lines that follow repeat the QueryDigital handling of grid colour, red rows for
            ' "Disconnected" and the record label.
            .GridColor = clRGB
            .Refresh()

            If .RowCount > 0 Then
                For iRow = 0 To .RowCount - 1
                    If .Rows(iRow).Cells(6).Value = "Disconnected" Then
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Red
                    Else
                        .Rows(iRow).DefaultCellStyle.ForeColor = Color.Black
                    End If
                Next

                lblRecords.Text = LoadLangString("0215") & " : " & "1" & " / " & .RowCount
            Else
                lblRecords.Text = LoadLangString("0215") & " : " & "0" & " / " & "0"
            End If
        End With
    End Sub

End Class
