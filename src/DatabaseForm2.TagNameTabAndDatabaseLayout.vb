' Keeps the tag-name tab control on the right page while an action is pending, loads a serial
' number's tag rows into DataGridView1 when the tag page opens, and lays out the database page.
' SSTabTagName_Selected decides which page may be shown. SSTabTagName_SelectedIndexChanged records
' which grid is active and, for the tag page, builds an SQL query from the shared fields
' m_sTableName, m_sSNum, m_sTagMainID and m_sTagSubID, fills the grid, then calls
' InitialDataGridTag to format it. SetDBLayout fills menu texts from language strings and places,
' fonts and sizes every database control and GridDatabase. The cboFormat1 to cboFormat3 key
' handlers block typed characters and the Delete key on those combo boxes.
Partial Public Class DatabaseForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Standard Windows message sent to a window before its size or position changes.
    ''' </summary>
    Private Const WM_WINDOWPOSCHANGING = &H46

    ''' <summary>
    ''' In the shown code this is True only while HandleMCateTag runs from the tag-page switch, and
    ''' it goes back to False right after that call.
    ''' </summary>
    Private m_isLoading As Boolean

    ''' <summary>
    ''' Set to 1 just before each HandleMCateTag call made when the tag page opens.
    ''' </summary>
    Private m_iTagCalledCount As Integer

    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' A pending main action pins the control to TabCategory, and a pending action pins it to
    ''' TabTag; the main action is tested first. Setting SelectedTab raises Selected again, but then
    ''' e.TabPage is already the pinned page, so the redirect happens only once.
    ''' </summary>
    Private Sub SSTabTagName_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabTagName.Selected
        If m_sMainAction <> "" Then
            If e.TabPage IsNot TabCategory Then SSTabTagName.SelectedTab = TabCategory
        ElseIf m_sAction <> "" Then
            If e.TabPage IsNot TabTag Then SSTabTagName.SelectedTab = TabTag
        End If
    End Sub

    Private Sub SSTabTagName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabTagName.SelectedIndexChanged
        ' sender is declared as Object, so TabPages and SelectedIndex are resolved late-bound at
        ' run time. Pages are matched by their Name string, so renaming TabCategory or TabTag in
        ' the designer would make both branches fail silently.
        If sender.TabPages(sender.SelectedIndex).Name = "TabCategory" Then
            ' The active-grid marker is 1 for the category page and 3 for the tag page.
            m_iGridSelected = 1
        Else
            If sender.TabPages(sender.SelectedIndex).Name = "TabTag" Then
                m_iGridSelected = 3
                ' After the first load the page is not re-queried on later visits unless
                ' m_flgTagRefresh has been set to True, which forces one reload.
                If m_flgTabTagLoaded AndAlso m_flgTagRefresh = False Then Exit Sub
                ' With category rows present, HandleMCateTag fills the tag combo boxes while
                ' m_isLoading is True. With no rows, the combos are cleared and both IDs become
                ' "--", so the query below compares Category with '----'.
                If GridCategoryMain.RowCount > 0 Then
                    m_iTagCalledCount = 1
                    m_isLoading = True ' Block events
                    Call HandleMCateTag()
                    m_isLoading = False  ' Unblock
                Else
                    cboMCateTag.Items.Clear()
                    cboMCateTag.Text = ""
                    cboSCateTag.Items.Clear()
                    cboSCateTag.Text = ""
                    m_sTagMainID = "--"
                    m_sTagSubID = "--"
                End If
                ' Single quotes in the serial number are doubled so the value stays inside the SQL
                ' string literal, e.g. A'1 becomes 'A''1'. The three parts are stored in fields
                ' and joined for gs_FillDataTable.
                m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & Replace(m_sSNum, "'", "''") & "' "
                ' Category must be non-empty and equal the main ID followed by the sub ID, e.g.
                ' main "01" and sub "02" give Category='0102'.
                m_sAnd = "And Category <> '' And Category='" & Replace(m_sTagMainID & m_sTagSubID, "'", "''") & "' "
                m_sOrderBy = "Order By Index"
                ' InitialDataGridTag must run after this fill because it indexes grid columns 0 to
                ' 4, which must already exist.
                Call gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                Call InitialDataGridTag()
                Call gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
                Call gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)
                ' The refresh request is cleared only after a successful pass, and the loaded flag
                ' lets later visits take the early exit above.
                m_flgTagRefresh = False
                m_flgTabTagLoaded = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid starts 115 px below the top of TabTag and leaves 30 px at the bottom for the record
    ''' labels. For example, a 400 px tab gives a 255 px grid, and the labels sit at 378. Only
    ''' columns 2 (Tags, 60 px) and 4 (Alias, 450 px) are shown, and together they equal the 510 px
    ''' grid width.
    ''' </summary>
    Private Sub InitialDataGridTag()
        With DataGridView1
            .Location = New Point(12, 115)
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
        ' The record label sits 22 px above the tab's bottom edge, and the status label shares its
        ' row.
        lblRecordTag.Top = TabTag.Height - 22
        lblStatusTag.Top = lblRecordTag.Top
    End Sub

    ''' <summary>
    ''' Menu entries get translated base words plus fixed address-range suffixes. Then each
    ''' database-page control gets hard-coded bounds and a font, and GridDatabase is sized from
    ''' SSTabController. Controls placed inside a group box use coordinates relative to that box.
    ''' </summary>
    Private Sub SetDBLayout()

        MenuSelection.Font = g_fFontA9
        MenuSelection.Text = LoadLangString("0260")
        ItemSysInfo.Text = sSysInfo
        ItemDigital.Text = sDigital
        ItemDIO.Text = sInputOutput
        ' Digital ranges come in blocks of 64 addresses, e.g. the fourth input block covers 192 ~
        ' 255.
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
        ' Analog output has a single 32-address block, unlike the 64-address blocks used
        ' elsewhere.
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

        ' lblSelection
        lblSelection.SetBounds(10, 38, 189, 20)
        lblSelection.Font = g_fFontA8

        ' cmdDBStop
        cmdDBStop.SetBounds(10, 79, 33, 33)
        ToolTip1.SetToolTip(cmdDBStop, g_strDBStopInsert)

        ' cmdDBWrite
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

        ' grpInterval
        grpInterval.SetBounds(79, 69, 95, 46)
        grpInterval.Font = g_fFontA8
        ' Group box captions get a space on each side so the title text does not touch the frame
        ' line.
        grpInterval.Text = " " & LoadLangString("0240") & " "
        ' txtInterval and cboInterval sit side by side inside grpInterval's 95 px width.
        txtInterval.SetBounds(6, 18, 30, 21)
        txtInterval.Font = g_fFontA9
        cboInterval.SetBounds(38, 17, 50, 23)
        cboInterval.Font = g_fFontA9

        ' grpHexDec
        grpHexDec.SetBounds(178, 69, 68, 46)
        grpHexDec.Font = g_fFontA8
        grpHexDec.Text = " " & LoadLangString("0241") & " "
        cboFormatDB.SetBounds(7, 17, 54, 23)
        cboFormatDB.Font = g_fFontA9

        ' cmdQuery
        cmdQuery.SetBounds(10, 126, 33, 33)
        ToolTip1.SetToolTip(cmdQuery, LoadLangString("1120"))

        ' cmdDelete
        cmdDelete.SetBounds(43, 126, 33, 33)
        ToolTip1.SetToolTip(cmdDelete, LoadLangString("1121"))

        ' cmdExcel
        cmdExcel.SetBounds(76, 126, 33, 33)
        ToolTip1.SetToolTip(cmdExcel, LoadLangString("1122"))

        ' cmdOpenDB
        cmdOpenDB.SetBounds(109, 126, 33, 33)
        ToolTip1.SetToolTip(cmdOpenDB, LoadLangString("9018"))

        ' lblRecords
        SetPos(lblRecords, 145, 135, 8)

        ' GroupBox1
        GroupBox1.SetBounds(278, 69, 309, 46)
        GroupBox1.Font = g_fFontA8
        GroupBox1.Text = " " & LoadLangString("1102") & " "

        ' cboDBYearFrom
        cboDBYearFrom.SetBounds(6, 17, 61, 23)
        cboDBYearFrom.Font = g_fFontA9

        ' cboDBMonthFrom
        cboDBMonthFrom.SetBounds(71, 17, 51, 23)
        cboDBMonthFrom.Font = g_fFontA9

        ' cboDBDayFrom
        cboDBDayFrom.SetBounds(126, 17, 51, 23)
        cboDBDayFrom.Font = g_fFontA9

        ' Label1
        Label1.SetBounds(180, 21, 14, 15)
        Label1.Font = g_fFontA9

        ' cboDBHourFrom
        cboDBHourFrom.SetBounds(197, 17, 51, 23)
        cboDBHourFrom.Font = g_fFontA9

        ' cboDBMinFrom
        cboDBMinFrom.SetBounds(252, 17, 51, 23)
        cboDBMinFrom.Font = g_fFontA9


        '===================================================================


        ' GroupBox2
        GroupBox2.SetBounds(593, 69, 309, 46)
        GroupBox2.Font = g_fFontA8
        GroupBox2.Text = " " & LoadLangString("1103") & " "

        ' cboDBYearTo
        cboDBYearTo.SetBounds(6, 17, 61, 23)
        cboDBYearTo.Font = g_fFontA9

        ' cboDBMonthTo
        cboDBMonthTo.SetBounds(71, 17, 51, 23)
        cboDBMonthTo.Font = g_fFontA9

        ' cboDBDayTo
        cboDBDayTo.SetBounds(126, 17, 51, 23)
        cboDBDayTo.Font = g_fFontA9

        ' Label2
        Label2.SetBounds(180, 21, 14, 15)
        Label2.Font = g_fFontA9

        ' cboDBHourTo
        cboDBHourTo.SetBounds(197, 17, 51, 23)
        cboDBHourTo.Font = g_fFontA9

        ' cboDBMinTo
        cboDBMinTo.SetBounds(252, 17, 51, 23)
        cboDBMinTo.Font = g_fFontA9

        '===================================================================

        ' GroupBox3
        GroupBox3.SetBounds(907, 69, 77, 46)
        GroupBox3.Font = g_fFontA8

        ' cboDBCOM
        cboDBCOM.SetBounds(6, 17, 65, 23)
        cboDBCOM.Font = g_fFontA9

        ' GroupBox6
        GroupBox6.SetBounds(278, 119, 230, 46)
        GroupBox6.Font = g_fFontA8
        GroupBox6.Text = " " & LoadLangString("0132") & " "

        ' cboDBSNum
        cboDBSNum.SetBounds(6, 17, 218, 23)
        cboDBSNum.Font = g_fFontA9

        ' GroupBox9
        GroupBox9.SetBounds(991, 69, 77, 46)
        GroupBox9.Font = g_fFontA8
        GroupBox9.Text = " " & LoadLangString("0131") & " "

        ' cboDBFirmware
        cboDBFirmware.SetBounds(6, 17, 65, 23)
        cboDBFirmware.Font = g_fFontA9

        ' GroupBox4
        GroupBox4.SetBounds(515, 119, 72, 46)
        GroupBox4.Font = g_fFontC8

        ' cboDBID
        cboDBID.SetBounds(6, 17, 60, 23)
        cboDBID.Font = g_fFontA9

        ' GroupBox5
        GroupBox5.SetBounds(593, 119, 114, 46)
        GroupBox5.Font = g_fFontA8

        ' cboDBStatus
        cboDBStatus.SetBounds(6, 17, 102, 23)
        cboDBStatus.Font = g_fFontA9

        ' GroupBox8
        GroupBox8.SetBounds(712, 119, 112, 46)
        GroupBox8.Font = g_fFontA8

        ' cboDBSettings
        cboDBSettings.SetBounds(6, 17, 100, 23)
        cboDBSettings.Font = g_fFontA9

        ' GroupBox7
        GroupBox7.SetBounds(829, 119, 73, 46)
        GroupBox7.Font = g_fFontA8

        ' cboDBProtocol
        cboDBProtocol.SetBounds(6, 17, 61, 23)
        cboDBProtocol.Font = g_fFontA9

        ' GroupBox15
        GroupBox15.SetBounds(908, 119, 77, 46)
        GroupBox15.Font = g_fFontA8

        ' cboDBConnect
        cboDBConnect.SetBounds(6, 17, 65, 23)
        cboDBConnect.Font = g_fFontA9

        ' GroupBox24
        GroupBox24.SetBounds(991, 119, 77, 46)
        GroupBox24.Font = g_fFontA8

        ' cboDBMode
        cboDBMode.SetBounds(6, 17, 65, 23)
        cboDBMode.Font = g_fFontA9

        ' GroupBox25
        GroupBox25.SetBounds(1074, 119, 112, 46)
        GroupBox25.Font = g_fFontC8

        ' cboDBIP
        cboDBIP.SetBounds(6, 17, 100, 23)
        cboDBIP.Font = g_fFontA9

        ' From here to the end of the procedure, any run-time error is skipped and execution
        ' continues. For example, if GridDatabase has fewer than 38 columns, the statements for
        ' the missing columns do nothing, and the SelectionLength lines below still run.
        On Error Resume Next

        With GridDatabase
            .Location = New Point(6, 172)
            ' The grid is sized from the tab control, e.g. a 600 x 1200 control gives a 436 px
            ' high, 1202 px wide grid.
            .Height = SSTabController.Height - 164
            .Width = SSTabController.Width + 2
            .ColumnHeadersDefaultCellStyle.Font = g_fFontA8
            .DefaultCellStyle.Font = g_fFontA9

            .Columns(0).Width = 80
            .Columns(1).Width = 65
            .Columns(2).Width = 40
            .Columns(3).Width = 70
            .Columns(4).Width = 205
            ' Column 4 is given a fixed English header, while columns without a HeaderText line
            ' here keep the header they already had.
            .Columns(4).HeaderText = "Serial Number"
            .Columns(5).Width = 40
            .Columns(5).HeaderCell.Style.Font = g_fFontC8
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Width = 60
            .Columns(10).Width = 60
            .Columns(11).Width = 100
            .Columns(11).HeaderCell.Style.Font = g_fFontC8
            .Columns(12).Width = 70
            .Columns(12).HeaderText = "Temp (°C)"
            .Columns(13).Visible = False
            .Columns(14).Visible = False
            .Columns(15).Visible = False
            .Columns(16).Width = 70
            ' vbCrLf splits each header onto two lines, so the column header row must be tall
            ' enough to show both.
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
            ' The loop range is 37 To 37, so only column 37 is hidden.
            For i As Integer = 37 To 37
                .Columns(i).Visible = False
            Next

        End With

        ' Zero selection length removes any highlighted text in the edit part of each combo box
        ' after its bounds and font change.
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
        cboDBConnect.SelectionLength = 0
        cboDBMode.SelectionLength = 0
        cboDBIP.SelectionLength = 0


    End Sub


    'This code will catch Delete key when pressed and not allow it for processing
    Private Sub cboFormat1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboFormat1.KeyDown
        ' Delete is not a character key, so it never reaches KeyPress; it is caught here in
        ' KeyDown and marked handled.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub
    Private Sub cboFormat1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat1.KeyPress
        ' Every character key, including Backspace, is replaced by Chr(0), so nothing typed is
        ' inserted into the combo box's text.
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboFormat2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboFormat2.KeyDown
        ' Same Delete-key handling as cboFormat1.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub
    Private Sub cboFormat2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat2.KeyPress
        ' Same character suppression as cboFormat1.
        e.KeyChar = Chr(0)
    End Sub
    Private Sub cboFormat3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cboFormat3.KeyDown
        ' Same Delete-key handling as cboFormat1.
        If e.KeyCode = Keys.Delete Then
            e.Handled = True
        End If
    End Sub
    Private Sub cboFormat3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat3.KeyPress
        ' Same character suppression as cboFormat1.
        e.KeyChar = Chr(0)
    End Sub


End Class
