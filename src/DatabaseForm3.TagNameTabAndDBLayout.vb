' Manages the tag/category tab strip of this form and lays out the database page.
' SSTabTagName_Selected locks the tab strip to one page while m_sMainAction or m_sAction holds a
' value. SSTabTagName_SelectedIndexChanged records which grid is active and loads the tag grid on
' first visit or when m_flgTagRefresh is set, caching the result through m_flgTabTagLoaded. That
' load fills the grid from a category-filtered query and then runs InitialDataGridTag to format
' the columns it created. SetDBLayout applies localized captions, fonts, bounds and grid column
' formats to the database page, and the cboFormat handlers stop keyboard edits in three combo
' boxes.
Partial Public Class DatabaseForm3
    Inherits System.Windows.Forms.Form

    ' DB

    ' Strings fProg Language changes

    Private Sub SSTabTagName_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabTagName.Selected
        ' A non-empty main action takes priority: whichever page the user picks, selection is sent
        ' back to the category tab. Setting SelectedTab here raises Selected again, but that
        ' nested call finds TabCategory and stops.
        If m_sMainAction <> "" Then
            If e.TabPage IsNot TabCategory Then SSTabTagName.SelectedTab = TabCategory
        ElseIf m_sAction <> "" Then
            If e.TabPage IsNot TabTag Then SSTabTagName.SelectedTab = TabTag
        End If
    End Sub

    ''' <summary>
    ''' sender is used late-bound as the tab control, so this relies on Option Strict being off. The
    ''' page Name picks the active grid, 1 for categories and 3 for tags.
    ''' </summary>
    Private Sub SSTabTagName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabTagName.SelectedIndexChanged
        If (sender.TabPages(sender.SelectedIndex).Name = "TabCategory") Then
            m_iGridSelected = 1
        Else
            If (sender.TabPages(sender.SelectedIndex).Name = "TabTag") Then
                m_iGridSelected = 3

                ' The tag grid is loaded only once. It is rebuilt only when m_flgTagRefresh is
                ' True, and both flags are reset at the end of a load.
                If (m_flgTabTagLoaded = True) And (m_flgTagRefresh = False) Then Exit Sub

                ' With category rows present, HandleMCateTag fills the tag-tab category combos and
                ' sets the tag IDs. m_isLoading is True only for the length of that call.
                If GridCategoryMain.RowCount > 0 Then
                    m_iTagCalledCount = 1
                    m_isLoading = True
                    HandleMCateTag()
                    m_isLoading = False
                Else
                    ' With no categories, the combos are emptied and both IDs become "--". The
                    ' filter then asks for Category='----', which can only match a row stored with
                    ' that literal value.
                    cboMCateTag.Items.Clear()
                    cboMCateTag.Text = ""
                    cboSCateTag.Items.Clear()
                    cboSCateTag.Text = ""
                    m_sTagMainID = "--"
                    m_sTagSubID = "--"
                End If

                ' Single quotes are doubled so a serial number such as O'1 becomes O''1 and cannot
                ' end the SQL string early.
                m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & Replace(m_sSNum, "'", "''") & "' "
                ' The category key is the main ID followed by the sub ID, e.g. "01" and "03" give
                ' Category='0103'. Rows with an empty Category are excluded.
                m_sAnd = "And Category <> '' And Category='" & Replace(m_sTagMainID & m_sTagSubID, "'", "''") & "' "
                m_sOrderBy = "Order By Index"
                ' Refills m_dtTable and DataGridView1 from the assembled query and passes
                ' m_iRowCount for the row count.
                gs_FillDataTable(m_dtTable, DataGridView1, _
                m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                ' Runs after the fill because it formats columns 0 to 4 by index, and those
                ' columns exist only once the grid is bound.
                InitialDataGridTag()
                ' Shows the current record position in lblRecordTag using m_iCurrentRow and
                ' m_iRowCount.
                gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, _
                DataGridView1, m_iCurrentRow, m_iRowCount)
                gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)
                ' Clearing the refresh flag and setting the loaded flag makes later visits to the
                ' tab take the early exit at the check above.
                m_flgTagRefresh = False
                m_flgTabTagLoaded = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows only columns 2 (Tags) and 4 (Alias), 60 + 450 px wide to fit the fixed 510 px grid.
    ''' Columns 0, 1 and 3 stay bound but hidden.
    ''' </summary>
    Private Sub InitialDataGridTag()
        With DataGridView1
            .Location = New Point(12, 115)
            ' Fills the tab below the 115 px top offset and leaves 30 px at the bottom for the
            ' record labels. For example, a tab 500 px tall gives 500 - 115 - 30 = 355 px.
            .Height = TabTag.Height - 115 - 30
            .Width = 510
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Width = 60
            .Columns(3).Visible = False
            .Columns(4).Width = 450
            .Columns(2).HeaderText = "Tags"
            .Columns(4).HeaderText = "Alias"
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA9
            .DefaultCellStyle.Font = g_fFontC9
        End With
        ' Places the record label 22 px above the tab's bottom edge, inside the 30 px strip left
        ' free under the grid. The status label shares its row.
        lblRecordTag.Top = TabTag.Height - 22
        lblStatusTag.Top = lblRecordTag.Top
    End Sub

    ''' <summary>
    ''' Arranges the database page with fixed pixel bounds and applies the localized text. It then
    ''' configures GridDatabase by column index.
    ''' </summary>
    Private Sub SetDBLayout()
        MenuSelection.Font = g_fFontA9
        MenuSelection.Text = LoadLangString("0260")
        ItemSysInfo.Text = sSysInfo
        ItemDigital.Text = sDigital
        ItemDIO.Text = sInputOutput
        ' Each digital menu item covers a block of 64 addresses, e.g. the fourth input block is
        ' 192 to 255. Flags use eight blocks, up to 511.
        ItemI1.Text = sInput & " (0 ~ 63)"
        ItemI2.Text = sInput & " (64 ~ 127)"
        ItemI3.Text = sInput & " (128 ~ 191)"
        ItemI4.Text = sInput & " (192 ~ 255)"
        ItemO1.Text = sOutput & " (0 ~ 63)"
        ItemO2.Text = sOutput & " (64 ~ 127)"
        ItemDFlag.Text = sFlag
        ItemM1.Text = sFlag & " (0 ~ 63)"
        ItemM2.Text = sFlag & " (64 ~ 127)"
        ItemM3.Text = sFlag & " (128 ~ 191)"
        ItemM4.Text = sFlag & " (192 ~ 255)"
        ItemM5.Text = sFlag & " (256 ~ 319)"
        ItemM6.Text = sFlag & " (320 ~ 383)"
        ItemM7.Text = sFlag & " (384 ~ 447)"
        ItemM8.Text = sFlag & " (448 ~ 511)"
        ItemMisc.Text = sMisc
        ItemShiftRegisters.Text = sShiftRegister
        ItemAnalog.Text = sAnalog
        ItemAIO.Text = sInputOutput
        ItemAI.Text = sInput & " (0 ~ 63)"
        ' Analog outputs get a single block of 32 (0 ~ 31), while analog inputs get one block of
        ' 64.
        ItemAO.Text = sOutput & " (0 ~ 31)"
        ItemAFlag.Text = sFlag
        ItemAM1.Text = sFlag & " (0 ~ 63)"
        ItemAM2.Text = sFlag & " (64 ~ 127)"
        ItemAM3.Text = sFlag & " (128 ~ 191)"
        ItemAM4.Text = sFlag & " (192 ~ 255)"
        ItemAM5.Text = sFlag & " (256 ~ 319)"
        ItemAM6.Text = sFlag & " (320 ~ 383)"
        ItemAM7.Text = sFlag & " (384 ~ 447)"
        ItemAM8.Text = sFlag & " (448 ~ 511)"

        lblSelection.SetBounds(10, 38, 189, 20)
        lblSelection.Font = g_fFontA8
        ' The 33 px tool buttons sit edge to edge at x = 10, 43, 76 and 109. They carry tooltips
        ' only, with no captions.
        cmdDBStop.SetBounds(10, 79, 33, 33)
        ToolTip1.SetToolTip(cmdDBStop, g_strDBStopInsert)
        cmdDBWrite.SetBounds(43, 79, 33, 33)
        ToolTip1.SetToolTip(cmdDBWrite, g_strDBInsertData)
        lblMCateDB.SetBounds(213, 41, 90, 14)
        lblMCateDB.Font = g_fFontA8
        lblMCateDB.Text = LoadLangString("0211")
        lblSCateDB.SetBounds(541, 41, 107, 14)
        lblSCateDB.Font = g_fFontA8
        lblSCateDB.Text = LoadLangString("0217")
        lblDisplayDB.SetBounds(886, 41, 42, 14)
        lblDisplayDB.Font = g_fFontA8
        lblDisplayDB.Text = LoadLangString("0229")
        cboMCateDB.SetBounds(303, 37, 230, 22)
        cboMCateDB.Font = g_fFontA9
        cboSCateDB.SetBounds(648, 37, 230, 22)
        cboSCateDB.Font = g_fFontA9
        cboDisplayDB.SetBounds(928, 37, 58, 22)
        cboDisplayDB.Font = g_fFontA9
        grpInterval.SetBounds(79, 69, 95, 46)
        grpInterval.Font = g_fFontA8
        grpInterval.Text = " " & LoadLangString("0240") & " "
        txtInterval.SetBounds(6, 18, 30, 21)
        txtInterval.Font = g_fFontA9
        cboInterval.SetBounds(38, 17, 50, 23)
        cboInterval.Font = g_fFontA9
        grpHexDec.SetBounds(178, 69, 68, 46)
        grpHexDec.Font = g_fFontA8
        grpHexDec.Text = " " & LoadLangString("0241") & " "
        cboFormatDB.SetBounds(7, 17, 54, 23)
        cboFormatDB.Font = g_fFontA9

        cmdQuery.SetBounds(10, 126, 33, 33)
        ToolTip1.SetToolTip(cmdQuery, LoadLangString("1120"))
        cmdDelete.SetBounds(43, 126, 33, 33)
        ToolTip1.SetToolTip(cmdDelete, LoadLangString("1121"))
        cmdExcel.SetBounds(76, 126, 33, 33)
        ToolTip1.SetToolTip(cmdExcel, LoadLangString("1122"))
        cmdOpenDB.SetBounds(109, 126, 33, 33)
        ToolTip1.SetToolTip(cmdOpenDB, LoadLangString("9018"))
        ' Places the record-count label just right of the last button in the query row (109 + 33 =
        ' 142).
        SetPos(lblRecords, 145, 135, 8)

        GroupBox1.SetBounds(278, 69, 309, 46)
        GroupBox1.Font = g_fFontA8
        GroupBox1.Text = " " & LoadLangString("1102") & " "
        ' The From group lays out year, month and day, a separator label, then hour and minute at
        ' x offsets 6, 71, 126, 180, 197 and 252. The To group uses the same offsets.
        cboDBYearFrom.SetBounds(6, 17, 61, 23)
        cboDBYearFrom.Font = g_fFontA9
        cboDBMonthFrom.SetBounds(71, 17, 51, 23)
        cboDBMonthFrom.Font = g_fFontA9
        cboDBDayFrom.SetBounds(126, 17, 51, 23)
        cboDBDayFrom.Font = g_fFontA9
        Label1.SetBounds(180, 21, 14, 15)
        Label1.Font = g_fFontA9
        cboDBHourFrom.SetBounds(197, 17, 51, 23)
        cboDBHourFrom.Font = g_fFontA9
        cboDBMinFrom.SetBounds(252, 17, 51, 23)
        cboDBMinFrom.Font = g_fFontA9

        GroupBox2.SetBounds(593, 69, 309, 46)
        GroupBox2.Font = g_fFontA8
        GroupBox2.Text = " " & LoadLangString("1103") & " "
        cboDBYearTo.SetBounds(6, 17, 61, 23)
        cboDBYearTo.Font = g_fFontA9
        cboDBMonthTo.SetBounds(71, 17, 51, 23)
        cboDBMonthTo.Font = g_fFontA9
        cboDBDayTo.SetBounds(126, 17, 51, 23)
        cboDBDayTo.Font = g_fFontA9
        Label2.SetBounds(180, 21, 14, 15)
        Label2.Font = g_fFontA9
        cboDBHourTo.SetBounds(197, 17, 51, 23)
        cboDBHourTo.Font = g_fFontA9
        cboDBMinTo.SetBounds(252, 17, 51, 23)
        cboDBMinTo.Font = g_fFontA9
        GroupBox3.SetBounds(908, 69, 77, 46)
        GroupBox3.Font = g_fFontA8
        cboDBCOM.SetBounds(6, 17, 65, 23)
        cboDBCOM.Font = g_fFontA9

        GroupBox6.SetBounds(360, 119, 230, 46)
        GroupBox6.Font = g_fFontA8
        GroupBox6.Text = " " & LoadLangString("0132") & " "
        cboDBSNum.SetBounds(6, 17, 218, 23)
        cboDBSNum.Font = g_fFontA9
        ' The firmware group (9th) sits left of the serial-number group in the second row, at x =
        ' 278.
        GroupBox9.SetBounds(278, 119, 77, 46)   ' 9th
        GroupBox9.Font = g_fFontA8
        GroupBox9.Text = " " & LoadLangString("0131") & " "
        cboDBFirmware.SetBounds(6, 17, 65, 23)
        cboDBFirmware.Font = g_fFontA9

        GroupBox4.SetBounds(595, 119, 72, 46)   ' 4th
        GroupBox4.Font = g_fFontC8
        cboDBID.SetBounds(6, 17, 60, 23)
        cboDBID.Font = g_fFontA9
        GroupBox5.SetBounds(672, 119, 114, 46)   ' 5th
        GroupBox5.Font = g_fFontA8
        cboDBStatus.SetBounds(6, 17, 102, 23)
        cboDBStatus.Font = g_fFontA9
        GroupBox8.SetBounds(791, 119, 112, 46)
        GroupBox8.Font = g_fFontA8
        cboDBSettings.SetBounds(6, 17, 100, 23)
        cboDBSettings.Font = g_fFontA9
        GroupBox7.SetBounds(908, 119, 112, 46)
        GroupBox7.Font = g_fFontA8
        cboDBProtocol.SetBounds(6, 17, 100, 23)
        cboDBProtocol.Font = g_fFontA9
        ' From here to the end of the method, any failing statement is skipped and execution
        ' continues. If the grid has fewer columns than indexed, the remaining widths and headers
        ' are silently left unset.
        On Error Resume Next
        With GridDatabase
            .Location = New Point(6, 172)
            ' The grid height follows the outer tab control minus 164 px, e.g. 600 px gives 436
            ' px. It is 2 px wider than that control.
            .Height = SSTabController.Height - 164
            .Width = SSTabController.Width + 2
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA8
            .DefaultCellStyle.Font = g_fFontA9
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
            .Columns(8).Width = 90
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .Columns(11).Width = 100
            .Columns(11).HeaderCell.Style.Font = g_fFontC8
            .Columns(12).Width = 70
            ' ChrW(176) is the degree sign, so the header reads "Temp (°C)".
            .Columns(12).HeaderText = "Temp (" & ChrW(176) & "C)"
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            .Columns(15).Visible = False
            .Columns(16).Width = 70
            ' vbCrLf splits the header text over two lines.
            .Columns(16).HeaderText = "System" & vbCrLf & "Status 1"
            .Columns(17).Width = 70
            .Columns(17).HeaderText = "System" & vbCrLf & "Status 2"
            .Columns(18).Width = 70
            .Columns(18).HeaderText = "Min Hist" & vbCrLf & "Temp (" & ChrW(176) & "C)"
            .Columns(19).Width = 70
            .Columns(19).HeaderText = "Max Hist" & vbCrLf & "Temp (" & ChrW(176) & "C)"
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
            ' The loop covers only index 37, so it hides exactly one column.
            For I As Integer = 37 To 37
                .Columns(I).Visible = False
            Next
        End With
        ' Clears any highlighted text in each combo box after its bounds and font change.
        cboMCateDB.SelectionLength = 0
        cboSCateDB.SelectionLength = 0
        cboDisplayDB.SelectionLength = 0
        cboInterval.SelectionLength = 0
        cboFormatDB.SelectionLength = 0
        cboDBYearFrom.SelectionLength = 0
        cboDBMonthFrom.SelectionLength = 0
        cboDBDayFrom.SelectionLength = 0
        cboDBYearTo.SelectionLength = 0
        cboDBMonthTo.SelectionLength = 0
        cboDBDayTo.SelectionLength = 0
        cboDBHourFrom.SelectionLength = 0
        cboDBMinFrom.SelectionLength = 0
        cboDBHourTo.SelectionLength = 0
        cboDBMinTo.SelectionLength = 0
        cboDBCOM.SelectionLength = 0
        cboDBSNum.SelectionLength = 0
        cboDBFirmware.SelectionLength = 0
        cboDBID.SelectionLength = 0
        cboDBStatus.SelectionLength = 0
        cboDBSettings.SelectionLength = 0
        cboDBProtocol.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Cancels the Delete key so it cannot remove text from the combo.
    ''' </summary>
    Private Sub cboFormat1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat1.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Replaces every typed character, including Backspace, with a null character, so typing cannot
    ''' change the text. A selection can still be made from the list.
    ''' </summary>
    Private Sub cboFormat1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat1.KeyPress
        e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' Same Delete blocking as for cboFormat1.
    ''' </summary>
    Private Sub cboFormat2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat2.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same keystroke suppression as for cboFormat1.
    ''' </summary>
    Private Sub cboFormat2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat2.KeyPress
        e.KeyChar = ControlChars.NullChar
    End Sub
    ''' <summary>
    ''' Same Delete blocking as for cboFormat1.
    ''' </summary>
    Private Sub cboFormat3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat3.KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Same keystroke suppression as for cboFormat1.
    ''' </summary>
    Private Sub cboFormat3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat3.KeyPress
        e.KeyChar = ControlChars.NullChar
    End Sub

End Class
