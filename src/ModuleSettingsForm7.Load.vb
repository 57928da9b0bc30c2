' Sets up the module settings form on load. It records panel positions independent of scrolling
' and chooses, from the global connection state, whether Modbus reads go over the network or a
' serial protocol. On a first load only, it fills the control arrays, styles the three analog
' grids and applies localized captions and shared fonts. It then reads a 24-character value into
' lblSerialNumber and calls the comm, AI type, WiFi and misc readers in that order. Editing
' controls are enabled only for a tree node marked with an asterisk, and window redraw stays
' locked until every step has run.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm7
#Region "Declaration"
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------
    'Usage: Load Form Event
    '------------------------------------------------------------------------------------------------------------'


    Private Sub frm1219_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' iCol serves as a grid column index in the styling loops and is then reused as the
        ' row-header counter, so each header loop resets it to 0 first.
        Dim iLen As Integer
        Dim strStation As String
        Dim i, iRow, iCol As Integer
        Dim iCh As Integer
        Dim row As DataGridViewRow
        Dim strData As String


        ' Wait cursors are set on both this form and the tree form, and redraw of the main MDI
        ' window is suspended until the matching LockWindowUpdate(0&) near the end, so the long
        ' setup below does not repaint piece by piece.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        LockWindowUpdate(CLng(frmMainMDI.Handle))


        ' Each panel's top is stored as an unscrolled offset by adding the current scroll value.
        ' For example, a Top of 40 with the scrollbar at 100 gives 140, which stays the same
        ' wherever the bar is later moved.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDI.Top + VScrollBar1.Value
        iTop4 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop5 = SSTabAnalog.Top + VScrollBar1.Value

        ' The disconnect counter restarts at zero each time the form loads.
        g_iDisconnectedCount = 0
        If g_isEthernetConnected Then
            ' The address and port settings are copied from the global module table at the current
            ' module and module-info indexes, and m_sServerIP is shown later in the status bar.
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
            ' A network connection whose client type is "TCP" or "UDP" selects the network read
            ' path below. Any other client type, or no Ethernet connection at all, falls back to
            ' the RTU/ASCII serial readers.
            If g_strClientType = "TCP" Or g_strClientType = "UDP" Then
                _useTcp = True
            Else
                _useTcp = False
            End If
        Else
            _useTcp = False
        End If

        ' When g_flgReloadFrom is set, this whole block is skipped and the control arrays, grid
        ' styling, captions and fonts already applied stay in place. Only the data reads and
        ' enable states further down run again.
        If Not g_flgReloadFrom Then

            Me.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            ' The digital-input channel count for the current module is taken from the same global
            ' module table used for the network settings.
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh

            ' The designer controls are collected into indexed arrays so later loops can address
            ' them by channel number. Input-code, help, burnout and AI-offset arrays start at
            ' index 0, while the IP, mask and gateway arrays are filled from index 1 to 4.
            cboInputCode(0) = cboCode0
            cboInputCode(1) = cboCode1
            cboInputCode(2) = cboCode2
            cboInputCode(3) = cboCode3
            cboInputCode(4) = cboCode4
            cboInputCode(5) = cboCode5
            cboInputCode(6) = cboCode6
            cboInputCode(7) = cboCode7

            picDI(0) = picDI0
            picDI(1) = picDI1
            picDI(2) = picDI2
            picDI(3) = picDI3

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3
            picBurnOut(4) = picBurnOut4
            picBurnOut(5) = picBurnOut5
            picBurnOut(6) = picBurnOut6
            picBurnOut(7) = picBurnOut7

            cmdHelp(0) = cmdHelp0
            cmdHelp(1) = cmdHelp1
            cmdHelp(2) = cmdHelp2
            cmdHelp(3) = cmdHelp3
            cmdHelp(4) = cmdHelp4
            cmdHelp(5) = cmdHelp5
            cmdHelp(6) = cmdHelp6
            cmdHelp(7) = cmdHelp7

            textIP(1) = txtIP1
            textIP(2) = txtIP2
            textIP(3) = txtIP3
            textIP(4) = txtIP4

            textMask(1) = txtMask1
            textMask(2) = txtMask2
            textMask(3) = txtMask3
            textMask(4) = txtMask4

            textGway(1) = txtGway1
            textGway(2) = txtGway2
            textGway(3) = txtGway3
            textGway(4) = txtGway4

            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3
            txtAIOffset(4) = txtAIOffset4
            txtAIOffset(5) = txtAIOffset5
            txtAIOffset(6) = txtAIOffset6
            txtAIOffset(7) = txtAIOffset7

            ' Row styling is chosen by column index Mod 4. Remainders 0 and 1 use
            ' m_GridCellBgColor, and 2 and 3 use m_GridCellBgColor2. Even remainders are
            ' right-aligned and odd ones get blue text, so column 11 (11 Mod 4 = 3) is blue on the
            ' second background.
            With GridAI1
                .RowCount = 8
                ' Column 1 is shrunk to its minimum width and hidden. GridAI2 and GridAI3 below
                ' also hide column 7 in the same way.
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False

                For iRow = 0 To .RowCount - 1
                    For iCol = 0 To .ColumnCount - 1
                        If iCol Mod 4 = 0 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 1 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        ElseIf iCol Mod 4 = 2 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 3 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        End If
                    Next iCol
                Next iRow
                ' Only GridAI1 gets a "%" in column 11, one for each of its 8 rows.
                .Rows(0).Cells(11).Value = "%"
                .Rows(1).Cells(11).Value = "%"
                .Rows(2).Cells(11).Value = "%"
                .Rows(3).Cells(11).Value = "%"
                .Rows(4).Cells(11).Value = "%"
                .Rows(5).Cells(11).Value = "%"
                .Rows(6).Cells(11).Value = "%"
                .Rows(7).Cells(11).Value = "%"

                iCol = 0

                ' Row headers are numbered AI0 to AI7 in row order. The placeholder new row is
                ' skipped, so it neither gets a label nor advances the counter.
                For Each row In .Rows
                    If row.IsNewRow Then
                        Continue For
                    Else
                        row.HeaderCell.Value = "AI" & CStr(iCol)
                        row.HeaderCell.Style.Font = g_fFontC8
                        iCol = iCol + 1
                    End If
                Next row

            End With

            With GridAI2
                .RowCount = 8
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False

                For iRow = 0 To .RowCount - 1
                    For iCol = 0 To .ColumnCount - 1
                        If iCol Mod 4 = 0 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 1 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        ElseIf iCol Mod 4 = 2 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 3 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        End If
                    Next iCol
                Next iRow
                'Init header
                iCol = 0
                For Each row In .Rows
                    If row.IsNewRow Then
                        Continue For
                    Else
                        row.HeaderCell.Value = "AI" & CStr(iCol)
                        row.HeaderCell.Style.Font = g_fFontC8
                        iCol = iCol + 1
                    End If
                Next row

            End With

            With GridAI3
                .RowCount = 8
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False

                For iRow = 0 To .RowCount - 1
                    For iCol = 0 To .ColumnCount - 1
                        If iCol Mod 4 = 0 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 1 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        ElseIf iCol Mod 4 = 2 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCol Mod 4 = 3 Then
                            .Rows(iRow).Cells(iCol).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iCol).Style.ForeColor = Color.Blue
                        End If
                    Next iCol
                Next iRow
                'Init header
                iCol = 0
                For Each row In .Rows
                    If row.IsNewRow Then
                        Continue For
                    Else
                        row.HeaderCell.Value = "AI" & CStr(iCol)
                        row.HeaderCell.Style.Font = g_fFontC8
                        iCol = iCol + 1
                    End If
                Next row

            End With

            ' Captions come from the language table by key, and the restore and update buttons
            ' share the global command captions across all tabs.
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            ' The timeout label is the only one here that has " :" appended after the localized
            ' text.
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate


            TabTypeCode.Text = LoadLangString("0075")

            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate

            TabMisc.Text = LoadLangString("0079")
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate

            TabWiFi.Text = " " & LoadLangString("0511")
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate

            grpDI.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "

            ' The three analog tabs share one localized caption and are told apart by the Tab1,
            ' Tab2 and Tab3 suffixes.
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            ' From here to the end of the block, shared global font objects are assigned control
            ' by control rather than inherited from the containers.
            grpARModules.Font = g_fFontA9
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

            SSTabModule.Font = g_fFontA825
            TabTypeCode.Font = g_fFontA8
            lblTCAI0.Font = g_fFontC8
            lblTCAI1.Font = g_fFontC8
            lblTCAI2.Font = g_fFontC8
            lblTCAI3.Font = g_fFontC8
            lblTCAI4.Font = g_fFontC8
            lblTCAI5.Font = g_fFontC8
            lblTCAI6.Font = g_fFontC8
            lblTCAI7.Font = g_fFontC8


            ' The loop is bounded by cboInputCode, but cmdHelp is indexed with the same value.
            ' Both arrays are filled for indexes 0 to 7 above, so they must stay the same length.
            For iCh = 0 To UBound(cboInputCode)
                cboInputCode(iCh).Font = g_fFontA8
                cmdHelp(iCh).Font = g_fFontA8
            Next iCh

            cmdRestoreCode.Font = g_fFontA8
            cmdUpdateCode.Font = g_fFontA8

            TabWiFi.Font = g_fFontA8
            lblMode.Font = g_fFontA8
            cboMode.Font = g_fFontA825
            chkEncryption.Font = g_fFontA8
            lblID.Font = g_fFontA8
            txtID.Font = g_fFontA825
            lblSSID.Font = g_fFontA8
            txtSSID.Font = g_fFontA825
            lblChannel.Font = g_fFontA8
            cboChannel.Font = g_fFontA825
            lblPassword.Font = g_fFontA8
            TipLabel.Font = g_fFontA8
            txtPassword.Font = g_fFontA825
            lblPower.Font = g_fFontA8
            cboPower.Font = g_fFontA825
            lblProtocolWiFi.Font = g_fFontA8
            cboProtocolWiFi.Font = g_fFontA825

            lblMAC.Font = g_fFontA8
            txtMAC.Font = g_fFontA825
            optDHCP.Font = g_fFontA8
            optUseIP.Font = g_fFontA8
            lblIP.Font = g_fFontA8
            lblMask.Font = g_fFontA8
            lblGateway.Font = g_fFontA8

            grpPort.Font = g_fFontA8
            lblLPort.Font = g_fFontA8
            txtLPort.Font = g_fFontA825
            lblRPort.Font = g_fFontA8
            txtRPort.Font = g_fFontA825

            cmdRestoreWiFi.Font = g_fFontA8
            cmdUpdateWiFi.Font = g_fFontA8

            TabMisc.Font = g_fFontA8

            lblCJC.Font = g_fFontA8
            txtCJC.Font = g_fFontA825
            lblDeg00.Font = g_fFontA825
            lblCJCOffset.Font = g_fFontA8
            txtCJCOffset.Font = g_fFontA825
            lblDeg01.Font = g_fFontA825

            grpAIOffset.Font = g_fFontA8
            ' The range text is built with the current decimal separator, so a "," separator shows
            ' "-327,67 ~ 327,67".
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "
            lblMisceCalibration.Font = g_fFontA825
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
            lblMisAI4.Font = g_fFontC8
            txtAIOffset4.Font = g_fFontA825
            lblDeg4.Font = g_fFontA825
            lblMisAI5.Font = g_fFontC8
            txtAIOffset5.Font = g_fFontA825
            lblDeg5.Font = g_fFontA825
            lblMisAI6.Font = g_fFontC8
            txtAIOffset6.Font = g_fFontA825
            lblDeg6.Font = g_fFontA825
            lblMisAI7.Font = g_fFontC8
            txtAIOffset7.Font = g_fFontA825
            lblDeg7.Font = g_fFontA825

            cmdRestoreMisc.Font = g_fFontA8
            cmdUpdateMisc.Font = g_fFontA8

            grpDI.Font = g_fFontA9
            lblHexDI.Font = g_fFontC9
            txtDI.Font = g_fFontA9
            lblDI0.Font = g_fFontA675
            lblDI1.Font = g_fFontA675
            lblDI2.Font = g_fFontA675
            lblDI3.Font = g_fFontA675
            lbl00001.Font = g_fFontA8
            BurnoutTitleLabel.Font = g_fFontA8
            DiGroupLabel.Font = g_fFontA8
            DiStatusLabel.Font = g_fFontA8


            grpBurnoutSignal.Font = g_fFontA9
            lblHexBurnout.Font = g_fFontC9
            txtBurnOut.Font = g_fFontA9

            AnalogInput0Label.Font = g_fFontC75
            AnalogInput1Label.Font = g_fFontC75
            AnalogInput2Label.Font = g_fFontC75
            AnalogInput3Label.Font = g_fFontC75
            AnalogInput4Label.Font = g_fFontC75
            AnalogInput5Label.Font = g_fFontC75
            lblAI6.Font = g_fFontC75
            lblAI7.Font = g_fFontC75

            BurnoutChannelLabel4.Font = g_fFontA8
            BurnoutChannelLabel5.Font = g_fFontA8
            BurnoutChannelLabel6.Font = g_fFontA8
            BurnoutChannelLabel7.Font = g_fFontA8
            BurnoutChannelLabel8.Font = g_fFontA8
            BurnoutChannelLabel9.Font = g_fFontA8
            BurnoutChannelLabel10.Font = g_fFontA8
            BurnoutChannelLabel11.Font = g_fFontA8

            SSTabAnalog.Font = g_fFontA825
            TabAnalog1.Font = g_fFontA8
            GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
            GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog3.Font = g_fFontA8
            GridAI3.RowsDefaultCellStyle.Font = g_fFontA8

        End If

        ' A "*" as the second character of the selected node's text puts the form in update mode.
        ' g_flgUpdate then drives the Enabled state of every editing control below, and any other
        ' node leaves them read-only.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strStation = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iLen = InStr(g_SelectedNode.Text, ")")
            strStation = Mid(g_SelectedNode.Text, iLen + 1, Len(g_SelectedNode.Text) - iLen)
            g_flgUpdate = False
        End If

        ' Digital input/output querying is switched on before the reads start.
        g_flgQueryDIDO = True

        'Type Code
        For iCh = 0 To UBound(cboInputCode)
            cboInputCode(iCh).Enabled = g_flgUpdate
        Next iCh

        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate

        'Misc
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        txtCJCOffset.Enabled = g_flgUpdate

        ' The AI offset boxes follow the same update-mode rule as the CJC offset box.
        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Enabled = g_flgUpdate
        Next i

        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' The status bar shows the connection type and server IP for a network link. Otherwise it
        ' shows the serial protocol, the settings caption with the baud rate, and the serial
        ' settings string, and both cases show the station number.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & CStr(g_iBaudRate) & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & CStr(g_iStation)

        ' Querying is re-enabled before any reads are issued.
        g_flgStopQuerying = False

        ' strData starts empty, so an unrecognized serial protocol sends no request and clears the
        ' label below.
        strData = ""
        ' When g_sGartatiaKey equals this literal, a fixed 24-character string is shown and the
        ' module is not queried.
        If g_sGartatiaKey = "GartatiaKey" Then
            strData = "000100020003000400050006"
        ElseIf _useTcp Then
            ' The network path calls the reader with station, 214, 6 and False, the same arguments
            ' the RTU and ASCII readers receive. A reply shorter than 24 characters is retried
            ' once, and the second result is used whatever its length.
            strData = Modbus03H_TCP(g_iStation, 214, 6, False)

            If Len(strData) < 24 Then
                strData = Modbus03H_TCP(g_iStation, 214, 6, False)
            End If

        Else
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 214, 6, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 214, 6, False)
            End If
        End If


        ' A non-empty reply is split into six 4-character groups joined by hyphens, so
        ' "000100020003000400050006" is shown as "0001-0002-0003-0004-0005-0006". A reply shorter
        ' than 24 characters leaves the last groups empty, with trailing hyphens.
        If strData = "" Then
            lblSerialNumber.Text = strData
        Else
            Dim strNum1 As String = Mid(strData, 1, 4)
            Dim strNum2 As String = Mid(strData, 5, 4)
            Dim strNum3 As String = Mid(strData, 9, 4)
            Dim strNum4 As String = Mid(strData, 13, 4)
            Dim strNum5 As String = Mid(strData, 17, 4)
            Dim strNum6 As String = Mid(strData, 21, 4)
            lblSerialNumber.Text = strNum1 & "-" & strNum2 & "-" & strNum3 & "-" & strNum4 & "-" & strNum5 & "-" & strNum6
        End If

        'Read Comm parameter
        ReadModuleCommParameters(g_SelectedNode.Text)

        'Initial Prebaudrate 
        g_iPreBaudRate = g_iBaudRate

        ' The status checked here is whatever value g_strErrMessage holds after the preceding
        ' reads. "OK" sets status panel 4 to Polling with the first image from Image16. Any other
        ' value reaches ClearDIDOForTimeout with "Disconnected".
        If g_strErrMessage = "OK" Then
            'Force the timeout back to polling
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            If g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                ClearDIDOForTimeout("Disconnected")
            End If
        End If
        ' This blocks the UI thread for 10 ms before the AI type, WiFi and misc reads.
        System.Threading.Thread.Sleep(10)

        'Get Ai Type
        ReadAIType(False)

        'Get Mode
        ReadWiFi(False)

        'Read Misc
        ReadMisc(False)

        ' The IP-scan bypass flag is cleared only after the three reads have run.
        m_flgBypassScanIP = False

        ' The WiFi editing controls follow the same update-mode rule as the other tabs and are set
        ' after ReadWiFi has run.
        cboMode.Enabled = g_flgUpdate
        chkEncryption.Enabled = g_flgUpdate
        txtSSID.Enabled = g_flgUpdate
        cboChannel.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        cboPower.Enabled = g_flgUpdate
        cboProtocolWiFi.Enabled = g_flgUpdate

        cmdRestoreWiFi.Enabled = g_flgUpdate
        cmdUpdateWiFi.Enabled = g_flgUpdate


        ' SetLayout runs after ReadWiFi, so it receives whatever mode text cboMode holds once that
        ' read is done.
        SetLayout(cboMode.Text)

        ' The search timer starts only after all initial reads and enable states are in place.
        TimerSearch.Enabled = True

        ReadGridAI2()
        ReadGridAI3()
        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' This releases the redraw lock taken at the start, so the window repaints once with all
        ' the loaded values.
        LockWindowUpdate(0&)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' The tree is marked as no longer processing, and m_flgLoaded is set last, so code that
        ' checks it sees the form as loaded only after every step above has run.
        g_isTreeProcessing = False
        m_flgLoaded = True

    End Sub


#End Region
End Class
