' Manages the tag grid, builds a sub-query string, lays out the system-info and WiFi tabs, and
' cleans up lookup tables when the form closes. The grid handlers share m_iCurrentRow and
' m_iGridSelected, and gs_DisplayRecord turns the current row into the tab's displayed record.
' GetSubQuery joins the m_sSub* fragments with text from up to five bound controls. The closing
' handler may first repoint g_cnControl at the startup-folder database. It then deletes
' SerialNumber and Firmware rows that no Main row references, and only after that calls ExitForm
' and disposes the form.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office

Partial Public Class DatabaseForm2

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns the tab to browsing after an abandoned edit. It re-enables the category combos and
    ''' the key field, clears the pending action, shows the status text, and redisplays the current
    ''' row. It then releases the label alarm and passes True with the commit and rollback buttons
    ''' to gs_SetControlsEnabled.
    ''' </summary>
    Private Sub btnRollBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRollBack.Click

        cboMCateTag.Enabled = True
        cboSCateTag.Enabled = True
        m_objKey.ReadOnly = False
        m_sAction = ""
        lblStatusTag.Text = modOperation.LoadLangString("0153") & " : " & modOperation.LoadLangString("0304")
        DataGridView1.Enabled = True
        ' With an empty grid there is no row for m_iCurrentRow to index, so the tab's controls are
        ' cleared instead of displaying a record.
        If DataGridView1.RowCount > 0 Then
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        Else
            gs_ClearControls(TabTag)
        End If

        gs_ReleaseLabelAlarm(TabTag)

        gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)

    End Sub
    ''' <summary>
    ''' Clicks on the column header arrive with RowIndex -1 and change nothing. A click on a data
    ''' row records the row and sets m_flgHandleDel and m_iGridSelected, the same value 3 that
    ''' KeyDown sets.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then

        Else

            m_flgHandleDel = True
            m_iGridSelected = 3
            m_iCurrentRow = e.RowIndex
        End If

    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        m_iGridSelected = 3
    End Sub
    ''' <summary>
    ''' g_flgExitRowEnter works as a one-shot skip. When it is set, this entry only resets it and
    ''' the display is left alone, so exactly one RowEnter is suppressed. Every other entry makes
    ''' the entered row current and displays it.
    ''' </summary>
    Private Sub DataGridView1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        If g_flgExitRowEnter = True Then
            g_flgExitRowEnter = False
        Else
            m_iCurrentRow = e.RowIndex
            gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
        End If

    End Sub

    ''' <summary>
    ''' Uppercases ASCII letters as they are typed by subtracting 32 from the code, so "b" (98)
    ''' becomes "B" (66). Digits, punctuation and letters outside a-z pass through unchanged.
    ''' </summary>
    Private Sub Tag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tags.KeyPress

        If e.KeyChar >= "a" And e.KeyChar <= "z" Then
            e.KeyChar = Chr(Asc(e.KeyChar) - 32)
        End If

    End Sub
    ''' <summary>
    ''' For each of the five slots whose header is non-empty, the clause is rebuilt as the header
    ''' plus the control's text in single quotes, with embedded quotes doubled. For example, a
    ''' header "AND Name=" with text O'Brien gives "AND Name='O''Brien' ". A slot with an empty
    ''' header is not reassigned and keeps whatever value its m_sSubAnd field already held.
    ''' </summary>
    Private Function GetSubQuery(ByVal strAndLike As String) As String

        Dim flgExists As Boolean

        flgExists = Not (m_sSubAndHead1 = "")
        If flgExists Then m_sSubAnd1 = m_sSubAndHead1 & "'" & Replace(CStr(m_objSubAnd1.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead2 = "")
        If flgExists Then m_sSubAnd2 = m_sSubAndHead2 & "'" & Replace(CStr(m_objSubAnd2.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead3 = "")
        If flgExists Then m_sSubAnd3 = m_sSubAndHead3 & "'" & Replace(CStr(m_objSubAnd3.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead4 = "")
        If flgExists Then m_sSubAnd4 = m_sSubAndHead4 & "'" & Replace(CStr(m_objSubAnd4.Text), "'", "''") & "' "

        flgExists = Not (m_sSubAndHead5 = "")
        If flgExists Then m_sSubAnd5 = m_sSubAndHead5 & "'" & Replace(CStr(m_objSubAnd5.Text), "'", "''") & "' "

        ' Assembly order is select/from, where, the five AND clauses, the caller's LIKE fragment,
        ' a space, then the order-by clause.
        GetSubQuery = m_sSubSelectFrom & m_sSubWhere & m_sSubAnd1 & m_sSubAnd2 & m_sSubAnd3 & m_sSubAnd4 & m_sSubAnd5 & strAndLike & " " & m_sSubOrderBy

    End Function
    ''' <summary>
    ''' obj is late-bound under Option Strict Off, so any object exposing Font, Left and Top works.
    ''' The font is replaced only for sizes 8 and 9; any other size leaves the current font.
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
    ''' Same as SetPos but also sets Width and Height, so every size except 8 or 9 changes only the
    ''' bounds.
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
    ''' <summary>
    ''' An Excel export in progress always blocks closing. With m_flgWriteToDB set, answering No in
    ''' the confirmation keeps the form open. Past these checks, the timers and the controller
    ''' signal flag are turned off before the database cleanup runs.
    ''' </summary>
    Private Sub frmDB5288_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If m_flgExportingToExcel Then
            e.Cancel = True
            Exit Sub
        ElseIf m_flgWriteToDB Then

            Dim iRes As Integer
            iRes = MsgBox(LoadLangString("9012") & vbCrLf & LoadLangString("9013") & Space(6) & vbCrLf & LoadLangString("9009"), MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ATC")
            If iRes = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If

        End If

        TimerDisplay.Enabled = False
        TimerMonitor.Enabled = False
        g_flgSignalFromController = False

        Dim strSQL As String
        Dim strDBName As String

        Dim sSql2 As String
        Dim rst2 As OleDbDataReader
        Dim cmd2 As OleDbCommand
        Dim i As Integer
        Dim s() As String

        ' This is an exact string comparison, so any other spelling of the same path also reopens
        ' the connection. If reopening fails, the form exits and is disposed without the cleanup
        ' below.
        If Not m_sLastDBFile = Application.StartupPath & "\ARController.mdb" Then
            strDBName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\ARController.mdb"
            Try
                g_cnControl.Close()
                g_cnControl = New OleDbConnection(strDBName)
                g_cnControl.Open()
            Catch ex As Exception
                ExitForm()
                Me.Dispose()
                Exit Sub
            End Try
        End If

        strSQL = "Select * From SerialNumber"
        ' i starts at -1 to mean no rows, and s grows by one slot per row read. Three SerialNumber
        ' rows end with i = 2 and s(0) to s(2); zero rows leave i = -1 and skip the loop.
        ReDim s(0)
        i = -1
        Dim cmdThis2 As OleDb.OleDbCommand = New OleDb.OleDbCommand(strSQL, g_cnControl)
        Dim rstThis2 As OleDb.OleDbDataReader = cmdThis2.ExecuteReader
        Do While rstThis2.Read
            i += 1
            ReDim Preserve s(i)
            s(i) = rstThis2.Item("SNum").ToString
        Loop
        rstThis2.Close()

        If i > -1 Then
            For Mmm = 0 To UBound(s)
                sSql2 = "Select SNum From Main Where SNum=?"
                cmd2 = New OleDbCommand(sSql2, g_cnControl)
                cmd2.Parameters.AddWithValue("SNum", s(Mmm))
                rst2 = cmd2.ExecuteReader

                ' No matching row in Main means the serial number is no longer used, so it is
                ' deleted. Any delete error is swallowed, so the remaining serial numbers are
                ' still checked.
                If Not rst2.HasRows Then
                    m_sSql = "Delete From SerialNumber Where SNum=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("SNum", s(Mmm))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception

                    End Try

                End If
                ' The lookup reader for this serial number is closed after its check, before the
                ' next value is queried.
                rst2.Close()
            Next
        End If

        ' The same scan-and-purge pass runs for firmware. Each Firmware.Version is looked up in
        ' Main.Firmware, and it is deleted when absent.
        ReDim s(0)
        i = -1
        strSQL = "Select * From Firmware"
        cmdThis2 = New OleDb.OleDbCommand(strSQL, g_cnControl)
        rstThis2 = cmdThis2.ExecuteReader
        Do While rstThis2.Read
            i += 1
            ReDim Preserve s(i)
            s(i) = rstThis2.Item("Version").ToString
        Loop
        rstThis2.Close()

        If i > -1 Then
            For Mmm = 0 To UBound(s)
                sSql2 = "Select Firmware From Main Where Firmware=?"
                cmd2 = New OleDbCommand(sSql2, g_cnControl)
                cmd2.Parameters.AddWithValue("Firmware", s(Mmm))
                rst2 = cmd2.ExecuteReader

                If Not rst2.HasRows Then
                    m_sSql = "Delete From Firmware Where Version=?"
                    m_Command = New OleDbCommand(m_sSql, g_cnControl)
                    m_Command.Parameters.AddWithValue("Version", s(Mmm))
                    Try
                        _rowsAffected = m_Command.ExecuteNonQuery
                    Catch ex As Exception

                    End Try

                End If
                rst2.Close()

            Next
        End If

        ' ExitForm and Dispose run only after both purge passes have completed.
        ExitForm()

        Me.Dispose()


    End Sub


    ''' <summary>
    ''' Places every caption and value label of the system-info tab at fixed pixel bounds with the
    ''' A9 font. Captions come from LoadLangString, while the value labels get only bounds and font.
    ''' </summary>
    Private Sub SetSystemInfo()

        Dim mmm As Integer = 0

        StatusStrip1.Size = New System.Drawing.Size(200, 17)
        StatusPolling.Size = New System.Drawing.Size(200, 17)
        SSTabController.Font = g_fFontA9
        StatusPolling.Font = g_fFontA9

        grpBasicInfo.SetBounds(30, 30, 344, 95)
        grpBasicInfo.Text = " " & LoadLangString("0130") & " "
        grpBasicInfo.Font = g_fFontA9
        SetPosII(lblFW, 16, 21, 87, 15, 9)
        lblFW.Text = LoadLangString("0131")
        SetPosII(lblSN, 16, 45, 87, 15, 9)
        lblSN.Text = LoadLangString("0132")
        SetPosII(lblTemp, 16, 68, 87, 15, 9)
        lblTemp.Text = LoadLangString("0133")

        lblFirmware.SetBounds(106, 21, 219, 16)
        lblFirmware.Font = g_fFontA9
        lblSerialNumber.SetBounds(106, 44, 219, 16)
        lblSerialNumber.Font = g_fFontA9
        lblInterTemp.SetBounds(106, 67, 219, 16)
        lblInterTemp.Font = g_fFontA9

        ' For any language other than "Eng", captions shrink by 20 and values move left by 20,
        ' which keeps the 3-pixel gap. For example, lblFW ends at 16+87=103 with lblFirmware at
        ' 106; after the change lblFW ends at 83 and lblFirmware starts at 86.
        If Not frmMainMDI.f_sLanguage = "Eng" Then
            mmm = 20
            lblFW.Width = lblFW.Width - mmm
            lblSN.Width = lblSN.Width - mmm
            lblTemp.Width = lblTemp.Width - mmm
            lblFirmware.Left = lblFirmware.Left - mmm
            lblSerialNumber.Left = lblSerialNumber.Left - mmm
            lblInterTemp.Left = lblInterTemp.Left - mmm
        End If

        grpMisc.SetBounds(30, 140, 344, 243)
        grpMisc.Text = " " & LoadLangString("0140") & " "
        grpMisc.Font = g_fFontA9
        SetPosII(lblLCM, 29, 32, 179, 15, 9)
        lblLCM.Text = LoadLangString("0141")
        SetPosII(lblCFS, 29, 60, 179, 15, 9)
        lblCFS.Text = LoadLangString("0142")
        SetPosII(lblSTF, 29, 88, 179, 15, 9)
        lblSTF.Text = LoadLangString("0143")
        SetPosII(lblSCT, 29, 116, 179, 15, 9)
        lblSCT.Text = LoadLangString("0144")
        SetPosII(lblPOH, 29, 144, 179, 15, 9)
        lblPOH.Text = LoadLangString("0145")
        SetPosII(lblPOC, 29, 172, 179, 15, 9)
        lblPOC.Text = LoadLangString("0146")
        SetPosII(lblDNT, 29, 200, 179, 15, 9)
        lblDNT.Text = LoadLangString("0147")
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

        ' The miscellaneous group uses a 40-pixel shift with the same gap rule. lblLCM's right
        ' edge moves from 208 to 168 and lblLCMCtrol's left edge from 211 to 171.
        If Not frmMainMDI.f_sLanguage = "Eng" Then
            mmm = 40
            lblLCM.Width = lblLCM.Width - mmm
            lblCFS.Width = lblCFS.Width - mmm
            lblSTF.Width = lblSTF.Width - mmm
            lblSCT.Width = lblSCT.Width - mmm
            lblPOH.Width = lblPOH.Width - mmm
            lblPOC.Width = lblPOC.Width - mmm
            lblDNT.Width = lblDNT.Width - mmm


            lblLCMCtrol.Left = lblLCMCtrol.Left - mmm
            lblControllerFault.Left = lblControllerFault.Left - mmm
            lblScanTimeFlag.Left = lblScanTimeFlag.Left - mmm
            lblScanCycleTime.Left = lblScanCycleTime.Left - mmm
            lblPowerOnHour.Left = lblPowerOnHour.Left - mmm
            lblPowerOnCount.Left = lblPowerOnCount.Left - mmm
            lblDownloadNum.Left = lblDownloadNum.Left - mmm
        End If

        ' lblSysStatus1 and lblSysStatus2 get only position and font here, with no caption text.
        grpSysStatus.SetBounds(395, 30, 217, 71)
        grpSysStatus.Text = " " & LoadLangString("0160") & " "
        grpSysStatus.Font = g_fFontA9
        SetPosII(lblSysStatus1, 56, 21, 14, 15, 9)
        SetPosII(lblSysStatus2, 56, 46, 14, 15, 9)
        lblStatus1.SetBounds(73, 20, 90, 16)
        lblStatus1.Font = g_fFontA9
        lblStatus2.SetBounds(73, 45, 90, 16)
        lblStatus2.Font = g_fFontA9


        grpHistTemp.SetBounds(395, 115, 217, 71)
        grpHistTemp.Text = " " & LoadLangString("0170") & " "
        grpHistTemp.Font = g_fFontA9
        SetPosII(lblHisTempMin, 20, 21, 50, 15, 9)
        lblHisTempMin.Text = LoadLangString("0171")
        SetPosII(lblHisTempMax, 20, 46, 50, 15, 9)
        lblHisTempMax.Text = LoadLangString("0172")

        lblHistMinTemp.SetBounds(73, 20, 90, 16)
        lblHistMinTemp.Font = g_fFontA9
        lblHistMaxTemp.SetBounds(73, 45, 90, 16)
        lblHistMaxTemp.Font = g_fFontA9


        grpLastShutdown.SetBounds(395, 200, 217, 71)
        grpLastShutdown.Text = " " & LoadLangString("0190") & " "
        grpLastShutdown.Font = g_fFontA9
        SetPosII(lblLastShutDate, 20, 21, 40, 15, 9)
        lblLastShutDate.Text = LoadLangString("0191")
        SetPosII(lblLastShutTime, 20, 46, 40, 15, 9)
        lblLastShutTime.Text = LoadLangString("0192")

        lblDate.SetBounds(63, 20, 120, 16)
        lblDate.Font = g_fFontA9
        lblTime.SetBounds(63, 45, 120, 16)
        lblTime.Font = g_fFontA9

    End Sub
    ''' <summary>
    ''' Lays out two columns of WiFi captions and values on rows 30 pixels apart from 100 to 250.
    ''' The constant WM_WINDOWPOSCHANGING serves as the first caption column's left edge and as the
    ''' top of the first row, so changing it moves those controls. Only the tab itself uses
    ''' g_fFontT9; every label gets the A9 font.
    ''' </summary>
    Private Sub SetWiFi()

        TabWiFi.Font = g_fFontT9

        SetPos(lblTitle1, WM_WINDOWPOSCHANGING, WM_WINDOWPOSCHANGING, 9)
        SetPos(lblTitle2, WM_WINDOWPOSCHANGING, 100, 9)
        SetPos(lblTitle3, WM_WINDOWPOSCHANGING, 130, 9)
        SetPos(lblTitle4, WM_WINDOWPOSCHANGING, 160, 9)
        SetPos(lblTitle5, WM_WINDOWPOSCHANGING, 190, 9)
        SetPos(lblTitle6, WM_WINDOWPOSCHANGING, 220, 9)
        SetPos(lblTitle7, WM_WINDOWPOSCHANGING, 250, 9)

        ' The right-hand captions start at 470, and their value labels at 560 mirror the 160
        ' offset of the left column.
        SetPos(lblTitle8, 470, WM_WINDOWPOSCHANGING, 9)
        SetPos(lblTitle9, 470, 100, 9)
        SetPos(lblTitle10, 470, 130, 9)
        SetPos(lblTitle11, 470, 160, 9)
        SetPos(lblTitle13, 470, 190, 9)
        SetPos(lblTitle14, 470, 220, 9)

        lblMode.SetBounds(160, WM_WINDOWPOSCHANGING, 130, 16)
        lblMode.Font = g_fFontA9
        lblEncryption.SetBounds(160, 100, 130, 16)
        lblEncryption.Font = g_fFontA9
        lblSSID.SetBounds(160, 130, 130, 16)
        lblSSID.Font = g_fFontA9
        lblPassword.SetBounds(160, 160, 130, 16)
        lblPassword.Font = g_fFontA9
        lblChannel.SetBounds(160, 190, 130, 16)
        lblChannel.Font = g_fFontA9
        lblIP.SetBounds(160, 220, 130, 16)
        lblIP.Font = g_fFontA9
        lblMask.SetBounds(160, 250, 130, 16)
        lblMask.Font = g_fFontA9


        lblID.SetBounds(560, WM_WINDOWPOSCHANGING, 130, 16)
        lblID.Font = g_fFontA9
        lblLPort.SetBounds(560, 100, 130, 16)
        lblLPort.Font = g_fFontA9
        lblRPort.SetBounds(560, 130, 130, 16)
        lblRPort.Font = g_fFontA9
        lblDHCP.SetBounds(560, 160, 130, 16)
        lblDHCP.Font = g_fFontA9
        lblPower.SetBounds(560, 190, 130, 16)
        lblPower.Font = g_fFontA9
        lblMAC.SetBounds(560, 220, 130, 16)
        lblMAC.Font = g_fFontA9

    End Sub

End Class
