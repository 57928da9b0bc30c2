' Runs the tag tab's grid and edit buttons, builds a filtered sub-query string, lays out and
' labels the system-info group boxes, and cleans up lookup tables when the form closes. Grid
' clicks, keys and row entry share m_iCurrentRow and m_iGridSelected, and row entry redraws the
' tab through gs_DisplayRecord. Rollback puts the tab back into browse mode from that same state.
' On closing, the form refuses while an Excel export runs and asks for confirmation if
' m_flgWriteToDB is set. It then stops both timers and switches g_cnControl back to
' ARController_53.mdb if another file is open. Finally it deletes SerialNumber and Firmware rows
' that no Main record refers to, then calls ExitForm and disposes the form.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region


    ''' <summary>
    ''' Leaves edit mode without saving. The category combos and key field become editable again and
    ''' m_sAction is cleared, so no pending action remains for the commit path.
    ''' </summary>
    Private Sub btnRollBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollBack.Click
        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True
        m_objKey.ReadOnly = False
        m_sAction = ""
        lblStatusTag.Text = LoadLangString("0153") & " : " & LoadLangString("0304")


        DataGridView1.Enabled = True

        ' An empty grid has no record for gs_DisplayRecord to show, so the tab's controls are
        ' cleared instead.
        If DataGridView1.RowCount > 0 Then
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        Else
            gs_ClearControls(TabTag)
        End If


        gs_ReleaseLabelAlarm(TabTag)

        ' The shared helper receives the commit and rollback buttons together with the tab, so one
        ' call restores the tab's browse-mode enabled state.
        gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)
    End Sub


    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A click on the column header reports RowIndex -1. That must not become the current row.
        If e.RowIndex < 0 Then
            Return
        End If

        ' Only records the selection: the flag, grid marker 3 and the clicked row are left for
        ' other handlers to use, and nothing is redrawn here.
        m_flgHandleDel = True
        m_iGridSelected = 3
        m_iCurrentRow = e.RowIndex


    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        m_iGridSelected = 3
    End Sub

    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' One-shot skip flag. Whoever sets it suppresses exactly one redraw, and the flag is
        ' cleared here so the next row entry displays normally.
        If g_flgExitRowEnter = True Then
            g_flgExitRowEnter = False
            Return
        End If
        m_iCurrentRow = e.RowIndex


        ' Redraws the tab from m_dtTable for the entered row, so moving through the grid keeps the
        ' edit controls in step with the selection.
        gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)


    End Sub

    ''' <summary>
    ''' Forces lowercase ASCII letters to uppercase as they are typed. Example: "b" (98) becomes 98
    ''' - 32 = 66, "B". Digits, symbols and non-ASCII characters pass through unchanged.
    ''' </summary>
    Private Sub Tag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tags.KeyPress
        Dim iChr As Integer

        If e.KeyChar >= "a" And e.KeyChar <= "z" Then
            iChr = 1
        Else
            iChr = 0
        End If

        ' iChr is an Integer used as a condition, so 1 counts as true and 0 as false.
        If iChr Then e.KeyChar = Chr(Asc(e.KeyChar) - 32)


    End Sub
    ''' <summary>
    ''' Builds the SQL text. It joins the select/from part and the where part, up to five AND
    ''' clauses, the caller's LIKE fragment and the ORDER BY.
    ''' </summary>
    Private Function GetSubQuery(ByVal strAndLike As String) As String

        ' Each AND clause is rebuilt only when its head is set. The control's text is wrapped in
        ' single quotes, with embedded quotes doubled, so O'Neil becomes 'O''Neil'. When a head is
        ' empty, the matching m_sSubAndN keeps whatever value it already held.
        If m_sSubAndHead1 <> "" Then
            m_sSubAnd1 = m_sSubAndHead1 & "'" & Replace(CStr(m_objSubAnd1.Text), "'", "''") & "' "
        End If
        If m_sSubAndHead2 <> "" Then
            m_sSubAnd2 = m_sSubAndHead2 & "'" & Replace(CStr(m_objSubAnd2.Text), "'", "''") & "' "
        End If
        If m_sSubAndHead3 <> "" Then
            m_sSubAnd3 = m_sSubAndHead3 & "'" & Replace(CStr(m_objSubAnd3.Text), "'", "''") & "' "
        End If
        If m_sSubAndHead4 <> "" Then
            m_sSubAnd4 = m_sSubAndHead4 & "'" & Replace(CStr(m_objSubAnd4.Text), "'", "''") & "' "
        End If
        If m_sSubAndHead5 <> "" Then
            m_sSubAnd5 = m_sSubAndHead5 & "'" & Replace(CStr(m_objSubAnd5.Text), "'", "''") & "' "
        End If

        GetSubQuery = m_sSubSelectFrom & m_sSubWhere & m_sSubAnd1 & m_sSubAnd2 & m_sSubAnd3 & m_sSubAnd4 & m_sSubAnd5 & strAndLike & " " & m_sSubOrderBy
    End Function
    ''' <summary>
    ''' Places a control and picks its font. The parameter is late-bound through Object, which
    ''' Option Strict Off permits. Only sizes 8 and 9 change the font; any other size leaves it as
    ''' it was.
    ''' </summary>
    Private Sub SetPos(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, Optional ByVal iSize As Integer = 9)

        If iSize = 8 Then
            obj.Font = g_fFontA8
        ElseIf iSize = 9 Then
            obj.Font = g_fFontA9
        End If

        obj.Left = x
        obj.Top = y
    End Sub

    ''' <summary>
    ''' Same as SetPos, but it also sets the width and height.
    ''' </summary>
    Private Sub SetPosII(ByRef obj As Object, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal iSize As Integer = 9)

        If iSize = 8 Then
            obj.Font = g_fFontA8
        ElseIf iSize = 9 Then
            obj.Font = g_fFontA9
        End If

        obj.Left = x
        obj.Top = y
        obj.Width = w
        obj.Height = h
    End Sub

    Private Sub frmDB5388_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim sMainCN As String
        Dim m_Command_Sel As OleDbCommand
        Dim m_Reader As OleDbDataReader
        Dim sSql As String
        Dim iRows As Integer
        Dim i As Integer


        ' Closing is blocked outright while an Excel export is running.
        If m_flgExportingToExcel = True Then
            e.Cancel = True
            Return
        End If

        ' Unsaved changes prompt a Yes/No box, and No cancels the close.
        If m_flgWriteToDB = True Then

            Dim Msg, Style, Title, iRes
            Msg = LoadLangString("9012") & vbCrLf & LoadLangString("9013") & Space(6) & vbCrLf & LoadLangString("9009")
            Style = MsgBoxStyle.YesNo + MsgBoxStyle.Information
            Title = "ATC"
            iRes = MsgBox(Msg, Style, Title)

            If iRes = MsgBoxResult.No Then
                e.Cancel = True
                Return
            End If
        End If

        ' The timers are stopped before any database work, so no display or monitor tick runs
        ' during cleanup.
        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False
        g_flgSignalFromController = False

        ' If another database file was last opened, the control connection is reopened on the main
        ' file so the cleanup below runs against it. If that fails, the form exits without
        ' cleaning up.
        If m_sLastDBFile <> Application.StartupPath & "\ARController_53.mdb" Then
            sMainCN = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController_53.mdb"

            Try
                g_cnControl.Close()
                g_cnControl = New System.Data.OleDb.OleDbConnection(sMainCN)

                g_cnControl.Open()
            Catch ex As Exception
                ExitForm()
                Me.Dispose()

                Return
            End Try
        End If


        Dim strArray() As String

        ' Pass one collects every SNum. iRows starts at -1 and grows the array one slot per row.
        ' With no rows, iRows stays -1 and the single empty slot from ReDim is never used.
        sSql = "Select * From SerialNumber"
        ReDim strArray(0)
        iRows = -1

        m_Command_Sel = New OleDbCommand(sSql, g_cnControl)
        m_Reader = m_Command_Sel.ExecuteReader
        Do While m_Reader.Read = True
            iRows = iRows + 1
            ReDim Preserve strArray(iRows)
            strArray(iRows) = m_Reader.Item("SNum").ToString()
        Loop

        m_Reader.Close()

        If iRows > -1 Then
            Dim sSql_Main As String

            Dim m_Command_Main As OleDbCommand
            Dim m_Reader_Main As OleDbDataReader

            ' Each serial number with no matching row in Main is deleted. The Main lookup reader
            ' stays open until after the delete has run.
            For i = 0 To UBound(strArray)
                sSql_Main = "Select SNum From Main Where SNum=?"
                m_Command_Main = New OleDbCommand(sSql_Main, g_cnControl)
                m_Command_Main.Parameters.AddWithValue("@SNum", strArray(i))
                m_Reader_Main = m_Command_Main.ExecuteReader

                If m_Reader_Main.HasRows = False Then

                    m_sSql = "Delete From SerialNumber Where SNum=?"

                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@SNum", strArray(i))
                    ' A failed delete is ignored, and the loop moves on to the next value.
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                End If

                m_Reader_Main.Close()
            Next

        End If


        ' Pass two is the same scheme for the Firmware table: its Version values are matched
        ' against Main.Firmware.
        sSql = "Select * From Firmware"
        ReDim strArray(0)
        iRows = -1

        m_Command_Sel = New OleDbCommand(sSql, g_cnControl)
        m_Reader = m_Command_Sel.ExecuteReader
        Do While m_Reader.Read = True
            iRows = iRows + 1
            ReDim Preserve strArray(iRows)
            strArray(iRows) = m_Reader.Item("Version").ToString()
        Loop

        m_Reader.Close()

        If iRows > -1 Then
            Dim sSql_Main As String

            Dim m_Command_Main As OleDbCommand
            Dim m_Reader_Main As OleDbDataReader

            For i = 0 To UBound(strArray)
                sSql_Main = "Select Firmware From Main Where Firmware=?"
                m_Command_Main = New OleDbCommand(sSql_Main, g_cnControl)
                m_Command_Main.Parameters.AddWithValue("@Firmware", strArray(i))
                m_Reader_Main = m_Command_Main.ExecuteReader

                If m_Reader_Main.HasRows = False Then

                    m_sSql = "Delete From Firmware Where Version=?"

                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("@Version", strArray(i))
                    Try
                        RowsAffected = m_Command.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try

                End If

                m_Reader_Main.Close()
            Next

        End If

        ' This point is reached only after both cleanup passes. It is also reached when there was
        ' nothing to clean up.
        ExitForm()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Sets fixed bounds, fonts and localized captions for the four system-info group boxes.
    ''' </summary>
    Private Sub SetSystemInfo()
        Dim iChangeWidth As Integer

        iChangeWidth = 0

        StatusStrip1.Size = New System.Drawing.Size(200, 17)
        StatusPolling.Size = New System.Drawing.Size(200, 17)

        SSTabController.Font = g_fFontA9

        StatusPolling.Font = g_fFontA9

        grpBasicInfo.SetBounds(30, 30, 346, 75)
        grpBasicInfo.Text = " " & LoadLangString("0130") & " "
        grpBasicInfo.Font = g_fFontA9

        SetPosII(FirmwareVersionLabel, 16, 21, 87, 15)
        FirmwareVersionLabel.Text = LoadLangString("0131")
        SetPosII(lblSN, 16, 45, 87, 15)
        lblSN.Text = LoadLangString("0132")
        lblFirmware.SetBounds(106, 21, 219, 16)
        lblFirmware.Font = g_fFontA9
        lblSerialNumber.SetBounds(106, 45, 219, 16)
        lblSerialNumber.Font = g_fFontA9

        ' For languages other than "Eng", each caption is narrowed by 20 and its value label moved
        ' left by 20. The 3-pixel gap stays the same. Example: the caption at 16 + 87 ends at 103
        ' with the value at 106; afterwards it is 16 + 67 = 83 with the value at 86.
        If frmMainMDI.f_sLanguage <> "Eng" Then
            iChangeWidth = 20
            FirmwareVersionLabel.Width = FirmwareVersionLabel.Width - iChangeWidth
            lblSN.Width = lblSN.Width - iChangeWidth

            lblFirmware.Left = lblFirmware.Left - iChangeWidth
            lblSerialNumber.Left = lblSerialNumber.Left - iChangeWidth
        End If

        grpMisc.SetBounds(30, 116, 346, 243)
        grpMisc.Text = " " & LoadLangString("0140") & " "
        grpMisc.Font = g_fFontA9

        SetPosII(LcmControlCaption, 29, 32, 179, 15)
        LcmControlCaption.Text = LoadLangString("0141")
        SetPosII(ControllerFaultCaption, 29, 60, 179, 15)
        ControllerFaultCaption.Text = LoadLangString("0142")
        SetPosII(ScanTimeFlagCaption, 29, 88, 179, 15)
        ScanTimeFlagCaption.Text = LoadLangString("0143")
        SetPosII(ScanCycleTimeCaption, 29, 116, 179, 15)
        ScanCycleTimeCaption.Text = LoadLangString("0144")
        SetPosII(PowerOnHourCaption, 29, 144, 179, 15)
        PowerOnHourCaption.Text = LoadLangString("0145")
        SetPosII(PowerOnCountCaption, 29, 172, 179, 15)
        PowerOnCountCaption.Text = LoadLangString("0146")
        SetPosII(DownloadNumberCaption, 29, 200, 179, 15)
        DownloadNumberCaption.Text = LoadLangString("0147")

        lblLCMCtrol.SetBounds(211, 31, 97, 16)
        lblLCMCtrol.Font = g_fFontA9
        lblControllerFault.SetBounds(211, 59, 97, 16)
        lblControllerFault.Font = g_fFontA9
        lblScanTimeFlag.SetBounds(211, 87, 97, 16)
        lblScanTimeFlag.Font = g_fFontA9
        lblScanCycleTime.SetBounds(211, 115, 97, 16)
        lblScanCycleTime.Font = g_fFontA9
        lblPowerOnHour.SetBounds(211, 143, 97, 16)
        lblPowerOnHour.Font = g_fFontA9
        lblPowerOnCount.SetBounds(211, 171, 97, 16)
        lblPowerOnCount.Font = g_fFontA9
        lblDownloadNum.SetBounds(211, 199, 97, 16)
        lblDownloadNum.Font = g_fFontA9

        ' The miscellaneous group uses the same adjustment with 40. Example: 29 + 179 = 208 with
        ' the value at 211 becomes 29 + 139 = 168 with the value at 171.
        If frmMainMDI.f_sLanguage <> "Eng" Then
            iChangeWidth = 40
            LcmControlCaption.Width = LcmControlCaption.Width - iChangeWidth
            ControllerFaultCaption.Width = ControllerFaultCaption.Width - iChangeWidth
            ScanTimeFlagCaption.Width = ScanTimeFlagCaption.Width - iChangeWidth
            ScanCycleTimeCaption.Width = ScanCycleTimeCaption.Width - iChangeWidth
            PowerOnHourCaption.Width = PowerOnHourCaption.Width - iChangeWidth
            PowerOnCountCaption.Width = PowerOnCountCaption.Width - iChangeWidth
            DownloadNumberCaption.Width = DownloadNumberCaption.Width - iChangeWidth

            lblLCMCtrol.Left = lblLCMCtrol.Left - iChangeWidth
            lblControllerFault.Left = lblControllerFault.Left - iChangeWidth
            lblScanTimeFlag.Left = lblScanTimeFlag.Left - iChangeWidth
            lblScanCycleTime.Left = lblScanCycleTime.Left - iChangeWidth
            lblPowerOnHour.Left = lblPowerOnHour.Left - iChangeWidth
            lblPowerOnCount.Left = lblPowerOnCount.Left - iChangeWidth
            lblDownloadNum.Left = lblDownloadNum.Left - iChangeWidth
        End If

        grpSysStatus.SetBounds(395, 30, 217, 75)
        grpSysStatus.Text = " " & LoadLangString("0160") & " "
        grpSysStatus.Font = g_fFontA9

        ' The two status labels are only given bounds here; no caption text is set for them.
        SetPosII(lblSysStatus1, 56, 21, 14, 15)
        SetPosII(lblSysStatus2, 56, 45, 14, 15)

        lblStatus1.SetBounds(73, 21, 90, 16)
        lblStatus1.Font = g_fFontA9
        lblStatus2.SetBounds(73, 45, 90, 16)
        lblStatus2.Font = g_fFontA9

        grpLastShutdown.SetBounds(395, 116, 217, 75)
        grpLastShutdown.Text = " " & LoadLangString("0190") & " "
        grpLastShutdown.Font = g_fFontA9

        SetPosII(lblLastShutDate, 20, 21, 40, 15)
        lblLastShutDate.Text = LoadLangString("0191")
        SetPosII(lblLastShutTime, 20, 45, 40, 15)
        lblLastShutTime.Text = LoadLangString("0192")

        lblDate.SetBounds(63, 21, 120, 16)
        lblDate.Font = g_fFontA9
        lblTime.SetBounds(63, 45, 120, 16)
        lblTime.Font = g_fFontA9

    End Sub
End Class
