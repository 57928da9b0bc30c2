' Sets up the module settings window when it loads, keeps its panel and scroll bar sized to the
' form, and scrolls its seven main groups together. The Load handler does one-time layout, grid,
' text and font work only when the reload flag is false. Every time it runs, it parses the
' selected tree node to decide whether editing controls are enabled, shows the serial number read
' from the module, and runs the module read routines. The Resize handler waits for the m_flgLoaded
' flag that Load sets last. The scroll handler moves each group from its unscrolled position,
' which iTop1 to iTop7 record at load.
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    Private Sub frm1012_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor is set on both this form and the tree form, and both are set back to the
        ' default at the end of this handler.
        Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Redrawing of the main MDI window is frozen while the many controls below change, and
        ' LockWindowUpdate(0) near the end unfreezes it, so the two calls must stay paired.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Each iTop value stores a group's position as if the scroll bar were at zero, by adding
        ' back the current scroll value. For example, Top 40 with the scroll value 0 stores 40,
        ' and the ValueChanged handler later places that group at 40 minus the new value.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DigitalOutputGroup.Top + VScrollBar1.Value
        iTop4 = DigitalInputGroup.Top + VScrollBar1.Value
        iTop5 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = AnalogOutputGroup.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value

        Dim a As Integer
        Dim sMAC1 As String, sMAC2 As String, sMAC3 As String
        Dim sMAC4 As String, sMAC5 As String, sMAC6 As String
        Dim idx As Integer
        Dim sCaption As String
        Dim row1 As DataGridViewRow
        Dim row2 As DataGridViewRow
        Dim row3 As DataGridViewRow
        Dim c1, r1 As Integer
        Dim c2, r2 As Integer
        Dim c3, r3 As Integer

        '「是否重新讀取舊資料之旗號」為真, 表示已讀取舊資料, 不須重新設定
        If g_flgReloadFrom = False Then

            ' Everything from here to the matching End If runs only on the first setup: form
            ' parenting, control arrays, grid styling, language text and fonts.
            MdiParent = frmMainMDI

            '設定間距
            picModule.Location = New Point(3, 5)

            ' The DI and DO channel counts come from the global module table, indexed by the
            ' current module and module-info indexes, which must already be set before this form
            ' loads.
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            m_iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' The numbered controls are gathered into arrays so other code can reach a channel by
            ' index; txtAIOffset is later walked with UBound in the enable loop.
            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1

            cmdCommFailSafe(0) = cmdCommFailSafe0
            cmdCommFailSafe(1) = cmdCommFailSafe1

            cmdPowerOnDO(0) = cmdPowerOnDO0
            cmdPowerOnDO(1) = cmdPowerOnDO1

            picDI(0) = picDI0
            picDI(1) = picDI1

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3

            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3

            '處理 grid1

            With GridAI1

                ' Four rows are created, one per analog input channel, before any cell is styled
                ' or filled.
                .RowCount = 4

                .Columns(1).Width = .Columns(1).MinimumWidth   ' 隱藏表頭的序號行
                .Columns(1).Visible = False

                ' Columns repeat in groups of four, styled by column index Mod 4: 0 and 1 use the
                ' first background, 2 and 3 use the second, 0 and 2 are right aligned, and 1 and 3
                ' have blue text. For example, column 6 gives 6 Mod 4 = 2, so it gets the second
                ' background and right alignment.
                For r1 = 0 To .RowCount - 1
                    For c1 = 0 To .ColumnCount - 1
                        If c1 Mod 4 = 0 Then        '輸入1
                            .Rows(r1).Cells(c1).Style.BackColor = m_GridCellBgColor
                            .Rows(r1).Cells(c1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c1 Mod 4 = 1 Then    '輸入2
                            .Rows(r1).Cells(c1).Style.BackColor = m_GridCellBgColor
                            .Rows(r1).Cells(c1).Style.ForeColor = Color.Blue
                        ElseIf c1 Mod 4 = 2 Then    '輸出1
                            .Rows(r1).Cells(c1).Style.BackColor = m_GridCellBgColor2
                            .Rows(r1).Cells(c1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c1 Mod 4 = 3 Then    '輸出2
                            .Rows(r1).Cells(c1).Style.BackColor = m_GridCellBgColor2
                            .Rows(r1).Cells(c1).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next

                ' Unit labels go in the odd columns: rows 0 and 1 show mA, rows 2 and 3 show a
                ' temperature unit, with °C in columns 3 and 7 and °F in columns 5 and 9. Column
                ' 11 shows % on all four rows.
                .Rows(0).Cells(3).Value = "mA"
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"

                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"

                .Rows(0).Cells(7).Value = "mA"
                .Rows(1).Cells(7).Value = "mA"
                .Rows(2).Cells(7).Value = "°C"
                .Rows(3).Cells(7).Value = "°C"

                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°F"
                .Rows(3).Cells(9).Value = "°F"

                .Rows(0).Cells(11).Value = "%"
                .Rows(1).Cells(11).Value = "%"
                .Rows(2).Cells(11).Value = "%"
                .Rows(3).Cells(11).Value = "%"

                ' ----------------------
                idx = 0
                ' The new-row placeholder is skipped so that only the four real rows are labelled
                ' AI0 to AI3, with idx counting only the rows that get labelled.
                For Each row1 In .Rows      'List everything in the Gridview
                    If row1.IsNewRow Then Continue For
                    row1.HeaderCell.Value = "AI" & CStr(idx)
                    row1.HeaderCell.Style.Font = g_fFontC8
                    idx = idx + 1
                Next

            End With

            '處理 grid2

            With GridAI2

                ' GridAI2 uses the same four-row layout and column styling as GridAI1, but it also
                ' hides column 7.
                .RowCount = 4

                .Columns(1).Width = .Columns(1).MinimumWidth   ' 隱藏表頭的序號行
                .Columns(1).Visible = False

                .Columns(7).Width = .Columns(7).MinimumWidth   ' 隱藏表頭的 CMY
                .Columns(7).Visible = False

                For r2 = 0 To .RowCount - 1
                    For c2 = 0 To .ColumnCount - 1
                        If c2 Mod 4 = 0 Then        '輸入1
                            .Rows(r2).Cells(c2).Style.BackColor = m_GridCellBgColor
                            .Rows(r2).Cells(c2).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c2 Mod 4 = 1 Then    '輸入2
                            .Rows(r2).Cells(c2).Style.BackColor = m_GridCellBgColor
                            .Rows(r2).Cells(c2).Style.ForeColor = Color.Blue
                        ElseIf c2 Mod 4 = 2 Then    '輸出1
                            .Rows(r2).Cells(c2).Style.BackColor = m_GridCellBgColor2
                            .Rows(r2).Cells(c2).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c2 Mod 4 = 3 Then    '輸出2
                            .Rows(r2).Cells(c2).Style.BackColor = m_GridCellBgColor2
                            .Rows(r2).Cells(c2).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next

                ' Because column 7 is hidden here, the unit labels go to columns 3, 5, 9 and 11,
                ' and column 11 holds mA and °F instead of %.
                .Rows(0).Cells(3).Value = "mA"
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"

                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"

                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°C"
                .Rows(3).Cells(9).Value = "°C"

                .Rows(0).Cells(11).Value = "mA"
                .Rows(1).Cells(11).Value = "mA"
                .Rows(2).Cells(11).Value = "°F"
                .Rows(3).Cells(11).Value = "°F"

                ' ----------------------
                idx = 0
                ' Header labelling matches GridAI1, so the same channel gets the same AI number in
                ' every grid.
                For Each row2 In .Rows      'List everything in the Gridview
                    If row2.IsNewRow Then Continue For
                    row2.HeaderCell.Value = "AI" & CStr(idx)
                    row2.HeaderCell.Style.Font = g_fFontC8
                    idx = idx + 1
                Next

            End With

            '處理 grid3

            With GridAI3

                ' GridAI3 repeats the GridAI2 layout: four rows, with columns 1 and 7 hidden.
                .RowCount = 4

                .Columns(1).Width = .Columns(1).MinimumWidth   ' 隱藏表頭的序號行
                .Columns(1).Visible = False

                .Columns(7).Width = .Columns(7).MinimumWidth   ' 隱藏表頭的 CMY
                .Columns(7).Visible = False

                For r3 = 0 To .RowCount - 1
                    For c3 = 0 To .ColumnCount - 1
                        If c3 Mod 4 = 0 Then        '輸入1
                            .Rows(r3).Cells(c3).Style.BackColor = m_GridCellBgColor
                            .Rows(r3).Cells(c3).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c3 Mod 4 = 1 Then    '輸入2
                            .Rows(r3).Cells(c3).Style.BackColor = m_GridCellBgColor
                            .Rows(r3).Cells(c3).Style.ForeColor = Color.Blue
                        ElseIf c3 Mod 4 = 2 Then    '輸出1
                            .Rows(r3).Cells(c3).Style.BackColor = m_GridCellBgColor2
                            .Rows(r3).Cells(c3).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf c3 Mod 4 = 3 Then    '輸出2
                            .Rows(r3).Cells(c3).Style.BackColor = m_GridCellBgColor2
                            .Rows(r3).Cells(c3).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next

                ' The units match GridAI2 column for column: mA on rows 0 and 1, °C in columns 3
                ' and 9 and °F in columns 5 and 11 on rows 2 and 3.
                .Rows(0).Cells(3).Value = "mA"
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"

                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"

                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°C"
                .Rows(3).Cells(9).Value = "°C"

                .Rows(0).Cells(11).Value = "mA"
                .Rows(1).Cells(11).Value = "mA"
                .Rows(2).Cells(11).Value = "°F"
                .Rows(3).Cells(11).Value = "°F"

                ' ----------------------
                idx = 0
                ' The same header labelling as the other two grids, so all three show AI0 to AI3.
                For Each row3 In .Rows      'List everything in the Gridview
                    If row3.IsNewRow Then Continue For
                    row3.HeaderCell.Value = "AI" & CStr(idx)
                    row3.HeaderCell.Style.Font = g_fFontC8
                    idx = idx + 1
                Next

            End With

            ' Label text is taken from LoadLangString by numeric string key, so the key strings
            ' must match entries in the language data.
            lblStation.Text = LoadLangString("1000")

            lblBaudRate.Text = LoadLangString("1003")

            lblParity.Text = LoadLangString("1004")

            lblDataBit.Text = LoadLangString("1005")

            lblStopBit.Text = LoadLangString("1006")

            lblProtocol.Text = LoadLangString("1007")

            ' The timeout label adds its own colon after the language text.
            lblTimeout.Text = LoadLangString("8999") & " :"

            lblFirmware.Text = LoadLangString("1008")

            ' Update and Restore buttons share the global caption strings, not per-form language
            ' keys.
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            '補上下列三列文字顯示功能
            'Tab1
            'GroupBox1 Modbus Parameters
            'GroupBox2 Modbus Parameters
            TabSettings.Text = LoadLangString("0070")

            ' Group captions are padded with a space on each side.
            grpCFS.Text = " " & LoadLangString("1051") & " "

            grpPODO.Text = " " & LoadLangString("1052") & " "

            ' Label18 gets its text from key 1014.
            Label18.Text = LoadLangString("1014")

            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate

            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate

            'Tab2
            'GroupBox1 Module I/P Type
            'GroupBox2 Module O/P Type
            cmdRestoreCode.Text = g_strCmdRestore
            ' The type-code tab gets the shared Update caption and its language text below.
            cmdUpdateCode.Text = g_strCmdUpdate

            TabTypeCode.Text = LoadLangString("0072")

            grpInputType.Text = " " & LoadLangString("0073") & " "
            grpOutputType.Text = " " & LoadLangString("0074") & " "

            'Tab3
            'GroupBox1 Misc
            cmdRestoreCodeOutput.Text = g_strCmdRestore
            ' The output code buttons on the misc tab get the same shared captions.
            cmdUpdateCodeOutput.Text = g_strCmdUpdate

            TabMisc.Text = LoadLangString("0079")

            '修改AIOffset字型
            TabMisc.Font = g_fFontA8
            ' The AI offset group and its tab use the A8 font.
            grpAIOffset.Font = g_fFontA8

            ' The range in the caption is built with the global decimal separator, so it reads
            ' correctly with either a point or a comma.
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "

            ' The calibration label and each offset box and degree label use the A8.25 font, while
            ' the channel labels use C8.
            lblMisceCalibration.Font = g_fFontA825

            ' Each of the four offset rows gets the same fonts: C8 for the channel label, A8.25
            ' for the text box and the degree label.
            lblMisAI0.Font = g_fFontC8
            txtAIOffset0.Font = g_fFontA825
            lblDeg0.Font = g_fFontA825

            lblMisAI1.Font = g_fFontC8
            txtAIOffset1.Font = g_fFontA825
            lblDeg1.Font = g_fFontA825

            lblMisAI2.Font = g_fFontC8
            txtAIOffset2.Font = g_fFontA825
            lblDeg2.Font = g_fFontA825

            lblMisAI3.Font = g_fFontC8
            txtAIOffset3.Font = g_fFontA825
            lblDeg3.Font = g_fFontA825

            ' The misc tab's Restore and Update buttons get the shared captions and the A8 font.
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate

            cmdRestoreMisc.Font = g_fFontA8
            cmdUpdateMisc.Font = g_fFontA8

            ' Captions for the I/O groups are padded with spaces like the other group boxes.
            DigitalOutputGroup.Text = " " & LoadLangString("1020") & " "
            DigitalInputGroup.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "

            AnalogOutputGroup.Text = " " & LoadLangString("1022") & " "

            ' The three analog tabs share one language string and differ only by the Tab1 to Tab3
            ' suffix.
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            ' Font setting

            grpARModules.Font = g_fFontA9
            ' Every control in the Modbus parameter group is given the A9 font one by one.
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            cboProtocol.Font = g_fFontA9
            lblTimeout.Font = g_fFontA9
            txtTimeout.Font = g_fFontA9
            lblms.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9

        End If

        '-----------------------------------------------------------------------

        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            ' A star as the second character marks an editable node, and the caption starts at
            ' character 4. For example, "(*)ABC" has length 6, so Mid(text, 4, 3) gives "ABC" and
            ' g_flgUpdate becomes True.
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' Otherwise the caption is whatever follows the first ")". For example, "(3)ABC" gives
            ' a = 3, so Mid(text, 4, 3) gives "ABC" and g_flgUpdate becomes False. If there is no
            ' ")", a is 0 and the whole text is taken.
            a = InStr(g_SelectedNode.Text, ")")
            sCaption = Mid(g_SelectedNode.Text, a + 1, Len(g_SelectedNode.Text) - a)
            g_flgUpdate = False
        End If

        '欲決定從 GridDIDO/GridAI/GridAO 輸入/輸出資料
        ' OR
        '在 GridDIDO/GridAI/GridAO 設定最新值

        g_flgQueryDIDO = True

        ' Every editing box and Update or Restore button is enabled or disabled from g_flgUpdate,
        ' so a node without the star leaves the settings read-only.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cboCode0.Enabled = g_flgUpdate
        cboCode1.Enabled = g_flgUpdate
        cboCode2.Enabled = g_flgUpdate
        cboCode3.Enabled = g_flgUpdate

        cboCodeOut0.Enabled = g_flgUpdate
        cboCodeOut1.Enabled = g_flgUpdate

        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate

        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate

        cmdRestoreCode.Enabled = g_flgUpdate

        cmdUpdateCode.Enabled = g_flgUpdate

        cmdRestoreCodeOutput.Enabled = g_flgUpdate
        cmdUpdateCodeOutput.Enabled = g_flgUpdate

        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate

        ' This loop relies on the txtAIOffset array filled during first-time setup.
        For a = 0 To UBound(txtAIOffset)
            txtAIOffset(a).Enabled = g_flgUpdate
        Next

        cmdRestoreMisc.Enabled = g_flgUpdate

        cmdUpdateMisc.Enabled = g_flgUpdate

        '-----------------------------------------------------------------------

        frmMainMDI.Status1.Text = g_sProtocol
        ' The status bar shows the protocol, the station number, and the baud rate joined to the
        ' other serial settings.
        frmMainMDI.Status2.Text = g_strStation & " " & CStr(g_iStation)
        frmMainMDI.Status3.Text = g_strSettings & " " & CStr(g_iBaudRate) & "," & g_sSettings

        ' Querying is allowed again by clearing this global stop flag before any reads are made.
        g_flgStopQuerying = False

        ' -----------------------------------

        Dim sMAC As String

        sMAC = ""

        ' When the global key equals this literal, a fixed 24-character string is used and the
        ' module is not queried.
        If g_sGartatiaKey = "GartatiaKey" Then
            sMAC = "000100020003000400050006"
        Else
            If (g_sProtocol = "RTU") Then
                ' Six values starting at address &HD6 are read from the current station. Only RTU
                ' and ASCII are handled, so any other protocol leaves sMAC empty.
                sMAC = Modbus03H_RTU(g_iStation, &HD6S, &H6S, False)                                    '讀取MAC
            ElseIf (g_sProtocol = "ASCII") Then
                sMAC = Modbus03H_ASCII(g_iStation, &HD6S, &H6S, False)                                    '讀取MAC
            End If
        End If

        '-----------------------------------
        If sMAC = "" Then
            ' An empty result just blanks the serial number label.
            lblSerialNumber.Text = sMAC
        Else
            ' The 24-character string is cut into six groups of four and joined with dashes. For
            ' example, "0A1B2C3D4E5F6A7B8C9D0E1F" becomes "0A1B-2C3D-4E5F-6A7B-8C9D-0E1F". A
            ' shorter string gives short or empty groups.
            sMAC1 = Mid(sMAC, 1, 4)
            sMAC2 = Mid(sMAC, 5, 4)
            sMAC3 = Mid(sMAC, 9, 4)
            sMAC4 = Mid(sMAC, 13, 4)
            sMAC5 = Mid(sMAC, 17, 4)
            sMAC6 = Mid(sMAC, 21, 4)
            lblSerialNumber.Text = sMAC1 & "-" & sMAC2 & "-" & sMAC3 & "-" & sMAC4 & "-" & sMAC5 & "-" & sMAC6
        End If

        ' -----------------------------------

        ReadModuleCommParameters(g_SelectedNode.Text)

        ' The current baud rate is stored as the previous one once the parameters have been read.
        g_iPreBaudRate = g_iBaudRate

        ' Success is judged from g_strErrMessage, which is checked right after the parameter read.
        If g_strErrMessage = "OK" Then

            ' When the read succeeds, the fourth status panel shows Polling with the first icon
            ' from the MDI image list.
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)

        Else
            ' When the read fails, the DI/DO display is cleared with a Disconnected message, but
            ' the reads below still run.
            ClearDIDOForTimeout("Disconnected")
        End If

        ' The settings reads run in this fixed order, each passed False.
        ReadCFS(False)
        ReadPODO(False)
        ReadAIType(False)
        ReadAQType(False)
        ReadMisc(False)

        '-------------------------------------------------------------------------

        TimerSearch.Enabled = True

        ' The second and third analog grids are read after the search timer has been enabled.
        ReadGridAI2()
        ReadGridAI3()

        ' The group caption uses the global caption, not the sCaption value parsed above.
        grpARModules.Text = " " & g_sCaption & " Modbus "

        ' This releases the redraw freeze set at the start, so the window repaints once with all
        ' changes applied.
        Call LockWindowUpdate(0)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default

        ' The tree-processing flag is cleared, and m_flgLoaded is set last so that resizing starts
        ' only after load has finished.
        g_isTreeProcessing = False
        m_flgLoaded = True

    End Sub

    ''' <summary>
    ''' The panel is made to fill the form minus 8 pixels, and the scroll bar runs down the panel's
    ''' right edge.
    ''' </summary>
    Private Sub frm1012_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events raised before load has finished are ignored, since the controls are not
        ' laid out yet.
        If m_flgLoaded = False Then Exit Sub

        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        ' The scroll bar sits 3 pixels in from the panel's right side, starts at the top, and is 3
        ' pixels shorter than the panel.
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    ''' <summary>
    ''' Each group is moved to its stored unscrolled position minus the scroll value, so all seven
    ''' move together. For example, iTop3 = 200 with the value 50 places the DO group at 150.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        DigitalOutputGroup.Top = iTop3 - VScrollBar1.Value
        DigitalInputGroup.Top = iTop4 - VScrollBar1.Value
        grpBurnoutSignal.Top = iTop5 - VScrollBar1.Value
        AnalogOutputGroup.Top = iTop6 - VScrollBar1.Value
        SSTabAnalog.Top = iTop7 - VScrollBar1.Value

    End Sub
End Class
