' Holds the tag-tab behaviour and the fixed database-tab layout of the form. The two tab handlers
' work as a pair: Selected can force the tab back to Category or Tag, and SelectedIndexChanged
' then records which grid is active and, for the Tag tab, loads the tag rows for the current
' serial number and category once. The loaded state is kept in m_flgTabTagLoaded and
' m_flgTagRefresh. SetDBLayout places every database-tab control at fixed pixel bounds, applies
' the shared fonts and localized texts, and sets up the database grid's columns. The cboFormat key
' handlers keep those combos from being edited by typing.
Partial Public Class DatabaseForm
    Inherits System.Windows.Forms.Form

#Region "Constants"
    ''' <summary>
    ''' Windows message id sent when a window's size or position is about to change.
    ''' </summary>
    Private Const WM_WINDOWPOSCHANGING As Integer = &H46
#End Region


#Region "Variables"

    ''' <summary>
    ''' True only while HandleMCateTag runs from the Tag tab load, so other code can tell a
    ''' programmatic fill from a user change.
    ''' </summary>
    Private m_isLoading As Boolean

    ''' <summary>
    ''' Set to 1 just before HandleMCateTag is called on a Tag tab load.
    ''' </summary>
    Private m_iTagCalledCount As Integer

#End Region


#Region "Controls"

#End Region


#Region "Tab Selection"

    ''' <summary>
    ''' Pins the tab while an action string is set: a non-empty m_sMainAction forces Category, and
    ''' otherwise a non-empty m_sAction forces Tag. Setting SelectedTab raises Selected again, but
    ''' then the page already matches, so the handler does not loop.
    ''' </summary>
    Private Sub SSTabTagName_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles SSTabTagName.Selected

        ' m_sMainAction is checked first, so it wins when both strings are set.
        If m_sMainAction <> "" Then
            If e.TabPage IsNot TabCategory Then SSTabTagName.SelectedTab = TabCategory
        ElseIf m_sAction <> "" Then
            If e.TabPage IsNot TabTag Then SSTabTagName.SelectedTab = TabTag
        End If

    End Sub

    ''' <summary>
    ''' Runs after any tab switch, including the forced switches above. sender is late-bound as
    ''' Object, so TabPages and SelectedIndex are resolved at run time.
    ''' </summary>
    Private Sub SSTabTagName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabTagName.SelectedIndexChanged
        Dim nextTab As Object

        nextTab = sender.TabPages(sender.SelectedIndex)

        ' The Category tab only marks grid 1 as active and loads nothing.
        If nextTab.Name = "TabCategory" Then
            m_iGridSelected = 1
        Else

            nextTab = sender.TabPages(sender.SelectedIndex)

            ' Only TabTag has a case, so other tabs leave m_iGridSelected unchanged.
            Select Case nextTab.Name
                Case "TabTag"

                    m_iGridSelected = 3

                    ' Skips the reload when the tags are already loaded and no refresh was asked
                    ' for. Setting m_flgTagRefresh to True elsewhere forces the next visit to
                    ' query again.
                    If m_flgTabTagLoaded = True And m_flgTagRefresh = False Then Exit Sub

                    ' With category rows present, HandleMCateTag is left to fill the category
                    ' combos and tag IDs. With none, both combos are emptied and both IDs become
                    ' "--", so the filter below matches Category='----'.
                    If GridCategoryMain.RowCount > 0 Then
                        m_iTagCalledCount = 1
                        m_isLoading = True
                        HandleMCateTag()
                        m_isLoading = False
                    Else
                        cboMCateTag.Items.Clear()
                        cboMCateTag.Text = ""
                        cboSCateTag.Items.Clear()
                        cboSCateTag.Text = ""
                        m_sTagMainID = "--"
                        m_sTagSubID = "--"
                    End If

                    ' Single quotes are doubled so a serial number containing ' stays inside the
                    ' SQL literal. For example, A'1 becomes 'A''1'.
                    m_sSelectFrom = "Select * From " & m_sTableName & " Where SNum='" & Replace(m_sSNum, "'", "''") & "' "
                    ' The category key is the main ID and the sub ID joined with no separator. For
                    ' example, "01" and "02" give Category='0102'. The Category <> '' test also
                    ' drops rows with an empty category.
                    m_sAnd = "And Category <> '' And Category='" & Replace(m_sTagMainID & m_sTagSubID, "'", "''") & "' "
                    m_sOrderBy = "Order By Index"
                    ' The three pieces are joined in SELECT, WHERE/AND, ORDER BY order. Each one
                    ' ends with a space, so the SQL stays well formed.
                    gs_FillDataTable(m_dtTable, DataGridView1, m_sSelectFrom & m_sAnd & m_sOrderBy, m_iRowCount, True)
                    ' Column setup runs after the fill, because it indexes Columns(0)–(4) of the
                    ' bound grid.
                    InitialDataGridTag()
                    gs_DisplayRecord(TabTag, lblRecordTag, m_dtTable, DataGridView1, m_iCurrentRow, m_iRowCount)
                    gs_SetControlsEnabled(TabTag, btnCommit, btnRollBack, True)

                    ' The refresh request is cleared and the loaded flag is set only after a full
                    ' load. The early exit above depends on both flags.
                    m_flgTagRefresh = False
                    m_flgTabTagLoaded = True

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Lays out the tag grid below the tag combos. With a tab height of 400, the grid gets 400 −
    ''' 115 − 30 = 255 px. Only columns 2 and 4 stay visible, and their widths (60 + 450) equal the
    ''' grid width of 510.
    ''' </summary>
    Private Sub InitialDataGridTag()

        With DataGridView1

            .Location = New System.Drawing.Point(12, 115)
            ' Height
            .Height = TabTag.Height - 115 - 30
            ' Width
            .Width = 510
            ' Columns 0, 1 and 3 are hidden but still bound, so their values stay available to
            ' code that reads the row.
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

        ' The record label sits 22 px above the tab bottom, inside the 30 px left free under the
        ' grid. The status label shares its row.
        lblRecordTag.Top = TabTag.Height - 22
        lblStatusTag.Top = lblRecordTag.Top

    End Sub



#End Region


#Region "English Fonts of DB Layout Setting"

    ''' <summary>
    ''' Sets menu captions, then the fixed bounds, fonts and localized texts of the database tab.
    ''' Coordinates for controls inside a group box are relative to that box.
    ''' </summary>
    Private Sub SetDBLayout()

        MenuSelection.Font = g_fFontA9
        MenuSelection.Text = LoadLangString("0260")

        ItemSysInfo.Text = sSysInfo

        ItemDigital.Text = sDigital
        ItemDIO.Text = sInputOutput
        ' Each menu item covers a block of 64 addresses. For example, input block 3 is 128 ~ 191.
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
        ' The analog output item lists only 0 ~ 31, unlike the 64-address blocks around it.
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

        ' For Database Tab Control 
        lblSelection.SetBounds(10, 38, 189, 20)
        lblSelection.Font = g_fFontA8

        ' The toolbar buttons are 33 px squares placed edge to edge. Their x values step by 33:
        ' 10, 43, 76, 109.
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

        SetPos(lblRecords, 145, 135, 8)

        ' GroupBox1 holds the start of the date/time range and GroupBox2 the end. Both use the
        ' same inner layout: year, month, day, a label, hour and minute.
        GroupBox1.SetBounds(278, 69, 309, 46)
        GroupBox1.Font = g_fFontA8
        GroupBox1.Text = " " & LoadLangString("1102") & " "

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

        GroupBox3.SetBounds(907, 69, 77, 46)
        GroupBox3.Font = g_fFontA8

        cboDBCOM.SetBounds(6, 17, 65, 23)
        cboDBCOM.Font = g_fFontA9

        GroupBox6.SetBounds(360, 119, 230, 46)
        GroupBox6.Font = g_fFontA8
        GroupBox6.Text = " " & LoadLangString("0132") & " "


        cboDBSNum.SetBounds(6, 17, 218, 23)
        cboDBSNum.Font = g_fFontA9

        GroupBox9.SetBounds(278, 119, 77, 46)
        GroupBox9.Font = g_fFontA8
        GroupBox9.Text = " " & LoadLangString("0131") & " "


        cboDBFirmware.SetBounds(6, 17, 65, 23)
        cboDBFirmware.Font = g_fFontA9

        GroupBox4.SetBounds(595, 119, 72, 46)
        GroupBox4.Font = g_fFontC8

        cboDBID.SetBounds(6, 17, 60, 23)
        cboDBID.Font = g_fFontA9

        GroupBox5.SetBounds(672, 119, 116, 46)
        GroupBox5.Font = g_fFontA8

        cboDBStatus.SetBounds(6, 17, 104, 23)
        cboDBStatus.Font = g_fFontA9

        GroupBox8.SetBounds(793, 119, 114, 46)
        GroupBox8.Font = g_fFontA8

        cboDBSettings.SetBounds(6, 17, 102, 23)
        cboDBSettings.Font = g_fFontA9

        GroupBox7.SetBounds(912, 119, 73, 46)
        GroupBox7.Font = g_fFontA8

        cboDBProtocol.SetBounds(6, 17, 61, 23)
        cboDBProtocol.Font = g_fFontA9

        ' From here to the end of the method, a runtime error such as an out-of-range column index
        ' is skipped and the next statement runs. Column widths set before the failing line are
        ' kept.
        On Error Resume Next

        With GridDatabase

            ' Location
            .Location = New System.Drawing.Point(6, 172)
            ' Height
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
            .Columns(6).Width = 90
            .Columns(7).Width = 85
            .Columns(8).Width = 60
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Width = 70
            .Columns(12).HeaderText = "Temp (°C)"
            .Columns(13).Width = 70
            .Columns(13).HeaderText = "Condition"
            .Columns(14).Width = 85
            ' vbNewLine splits long headers over two lines. This relies on the header height
            ' allowing two text lines.
            .Columns(14).HeaderText = "Operating" & vbNewLine & "Time (ms)"
            .Columns(15).Width = 85
            .Columns(15).HeaderText = "Redundancy" & vbNewLine & "Status"
            .Columns(16).Width = 70
            .Columns(16).HeaderText = "System" & vbNewLine & "Status 1"
            .Columns(17).Width = 70
            .Columns(17).HeaderText = "System" & vbNewLine & "Status 2"
            .Columns(18).Width = 70
            .Columns(18).HeaderText = "Min Hist" & vbNewLine & "Temp (°C)"
            .Columns(19).Width = 70
            .Columns(19).HeaderText = "Max Hist" & vbNewLine & "Temp (°C)"
            .Columns(20).Width = 90
            .Columns(20).HeaderText = "High Protect" & vbNewLine & "Temp (°C)"
            .Columns(21).Width = 90
            .Columns(21).HeaderText = "Low Protect" & vbNewLine & "Temp (°C)"
            .Columns(22).Width = 70
            .Columns(22).HeaderText = "LCM Ctrl" & vbNewLine & "Register"
            .Columns(23).Width = 70
            .Columns(23).HeaderText = "Controller" & vbNewLine & "Fault"
            .Columns(24).Width = 85
            .Columns(24).HeaderText = "Scan Cycle" & vbNewLine & "Time (ms)"
            .Columns(25).Width = 85
            .Columns(25).HeaderText = "Scan Time" & vbNewLine & "Flag"
            .Columns(26).Width = 70
            .Columns(26).HeaderText = "Power on" & vbNewLine & "Hours (hr)"
            .Columns(27).Width = 70
            .Columns(27).HeaderText = "Power on" & vbNewLine & "Count"
            .Columns(28).Width = 70
            .Columns(28).HeaderText = "Download" & vbNewLine & "Number"

            ' Columns 29 through 37 are hidden but stay in the grid's columns.
            For i As Integer = 29 To 37
                .Columns(i).Visible = False
            Next

        End With

        ' Clears any highlighted text that setting bounds and fonts can leave selected in the
        ' combo boxes.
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

    Private Sub cboFormat1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat1.KeyDown
        ' Marks Delete as handled, so the key does not clear the combo's text.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboFormat1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat1.KeyPress
        ' Replaces every typed character with the null char, so typing enters no text. The value
        ' can then only change through the drop-down list.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboFormat2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat2.KeyDown
        ' Same Delete blocking as cboFormat1.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboFormat2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat2.KeyPress
        ' Same typing block as cboFormat1.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboFormat3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFormat3.KeyDown
        ' Same Delete blocking as cboFormat1.
        If e.KeyCode = Keys.Delete Then e.Handled = True
    End Sub
    Private Sub cboFormat3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboFormat3.KeyPress
        ' Same typing block as cboFormat1.
        e.KeyChar = Chr(0)
    End Sub

#End Region


End Class
