' Prepares a module settings form when it opens. It reads connection details from the shared
' g_arrCOMModule entry chosen by g_iModuleIndex and g_iModInfoIndex and decides whether Modbus
' reads go over TCP or over the serial RTU or ASCII path. Unless g_flgReloadFrom is set, it also
' wires the control arrays, styles three analog input grids and applies language strings and
' fonts. The selected tree node's text then decides whether editing controls are enabled, and the
' serial number, communication parameters and each settings group are read from the module in a
' fixed order. Repainting of the main MDI window stays locked and wait cursors stay shown until
' the last steps, when the form is marked loaded.
Option Strict Off
Option Explicit On

#Region "Imports"
Imports System.Math
#End Region

Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

#Region "Base Form Event"
    ''' <summary>
    ''' Runs on each Load of the form. It reads globals such as g_SelectedNode, g_iStation,
    ''' g_sProtocol and g_isEthernetConnected as they stand. It indexes g_arrCOMModule with
    ''' g_iModuleIndex and g_iModInfoIndex whenever Ethernet is connected or the display is built,
    ''' so both indexes must point at a valid entry in those cases.
    ''' </summary>
    Private Sub frm1212_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim X As Integer
        Dim sStation As String
        Dim iRow, iColumn As Integer

        Dim iStartColumn As Integer

        ' Wait cursors on both this form and the tree form show that loading is in progress. Both
        ' are set back to Default at the end of the handler.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' LockWindowUpdate suspends repainting of the main MDI window, so the many caption, font
        ' and grid changes below appear at once. The matching LockWindowUpdate(0) near the end
        ' releases it.
        LockWindowUpdate(frmMainMDI.Handle.ToInt64)
        ' Adding the scroll bar's current Value turns each group's on-screen Top into its position
        ' in the unscrolled layout. For example, a Top of 40 with the bar at 120 stores 160.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DigitalOutputGroup.Top + VScrollBar1.Value
        iTop4 = DigitalInputGroup.Top + VScrollBar1.Value
        iTop5 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = AnalogOutputGroup.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value
        ' The disconnected counter restarts at zero on every load.
        g_iDisconnectedCount = 0

        ' Ethernet addresses and ports are copied into form fields only when connected. _useTcp
        ' ends True only when Ethernet is connected and the client type is "TCP" or "UDP", so a
        ' UDP client also takes the Modbus03H_TCP branch below. Every other case falls back to the
        ' serial protocol named in g_sProtocol.
        If g_isEthernetConnected = True Then
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx

            If g_strClientType = "TCP" Or g_strClientType = "UDP" Then
                _useTcp = True
            Else
                _useTcp = False
            End If
        Else
            _useTcp = False
        End If

        'Load Display
        If g_flgReloadFrom = True Then
        Else
            ' MDI Form action
            Me.MdiParent = frmMainMDI

            ' Everything up to the matching End If runs only when g_flgReloadFrom is False. On a
            ' reload the control arrays, grid styles, captions and fonts are left as they are, and
            ' only the steps after that block run again.
            picModule.Location = New System.Drawing.Point(3, 5)

            ' The digital input and output channel counts come from the same module entry indexed
            ' by g_iModuleIndex and g_iModInfoIndex.
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _digitalOutputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
            ' Filling these control arrays lets later loops address controls by index up to
            ' UBound, as the font and Enabled loops in this handler do for cboInputCode and
            ' txtAIOffset.
            cboInputCode(0) = cboCode0
            cboInputCode(1) = cboCode1
            cboInputCode(2) = cboCode2
            cboInputCode(3) = cboCode3

            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1

            cmdCommFailSafe(0) = cmdCommFailSafe0
            cmdCommFailSafe(1) = cmdCommFailSafe1

            cmdPowerOnDO(0) = cmdPowerOnDO0
            cmdPowerOnDO(1) = cmdPowerOnDO1

            DigitalInputPictures(0) = DigitalInput0Picture
            DigitalInputPictures(1) = DigitalInput1Picture

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3

            ' textIP, textMask and textGway are filled from index 1 to 4, unlike the zero-based
            ' arrays above, so code that walks them must start at 1.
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

            'AI Grid
            With GridAI1
                ' RowCount of 4 gives one row per analog input, AI0 to AI3. Column 1 is narrowed
                ' to its minimum width and hidden.
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                ' Cell styles repeat every four columns. A column whose iColumn Mod 4 is 0 or 1
                ' gets m_GridCellBgColor, and 2 or 3 gets m_GridCellBgColor2; even columns are
                ' right-aligned and odd ones have blue text. For example, column 6 gives 6 Mod 4 =
                ' 2, so it is right-aligned on the second colour, and column 9 gives 1, so it has
                ' blue text on the first colour.
                For iRow = 0 To .RowCount - 1
                    For iColumn = 0 To .ColumnCount - 1
                        If iColumn Mod 4 = 0 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 1 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        ElseIf iColumn Mod 4 = 2 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 3 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                ' Odd columns 3 to 9 hold unit captions. Rows 0 and 1 show "mA", and rows 2 and 3
                ' show a temperature unit that alternates between °C and °F from one unit column
                ' to the next. In this grid only, column 11 shows "%" on every row.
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

                ' Row headers are numbered AI0 to AI3 with a separate counter instead of the row
                ' index. The new-row placeholder is skipped, so it never takes a number.
                Dim iAI As Integer = 0
                For Each dgvrow As DataGridViewRow In .Rows
                    If dgvrow.IsNewRow Then Continue For
                    dgvrow.HeaderCell.Value = "AI" & iAI
                    dgvrow.HeaderCell.Style.Font = g_fFontC8
                    iAI += 1
                Next
            End With
            'AI Grid
            With GridAI2
                ' GridAI2 follows the GridAI1 layout, except that column 7 is also narrowed and
                ' hidden and gets no units. Column 11 here shows mA and °F instead of "%".
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False
                For iRow = 0 To .RowCount - 1
                    For iColumn = 0 To .ColumnCount - 1
                        If iColumn Mod 4 = 0 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 1 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        ElseIf iColumn Mod 4 = 2 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 3 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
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

                Dim iAI As Integer = 0
                For Each dgvrow As DataGridViewRow In .Rows
                    If dgvrow.IsNewRow Then Continue For
                    dgvrow.HeaderCell.Value = "AI" & iAI
                    dgvrow.HeaderCell.Style.Font = g_fFontC8
                    iAI += 1
                Next
            End With
            'AI Grid
            With GridAI3
                ' GridAI3 is styled exactly like GridAI2, with columns 1 and 7 hidden and the same
                ' unit captions in columns 3, 5, 9 and 11.
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False
                For iRow = 0 To .RowCount - 1
                    For iColumn = 0 To .ColumnCount - 1
                        If iColumn Mod 4 = 0 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 1 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        ElseIf iColumn Mod 4 = 2 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColumn Mod 4 = 3 Then
                            .Rows(iRow).Cells(iColumn).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRow).Cells(iColumn).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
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

                Dim iAI As Integer = 0
                For Each dgvrow As DataGridViewRow In .Rows
                    If dgvrow.IsNewRow Then Continue For
                    dgvrow.HeaderCell.Value = "AI" & iAI
                    dgvrow.HeaderCell.Style.Font = g_fFontC8
                    iAI += 1
                Next
            End With

            'Language
            lblStation.Text = LoadLangString("1000")
            ' Captions come from LoadLangString by numeric id. Command buttons reuse the shared
            ' g_strCmdUpdate and g_strCmdRestore strings, and group box titles are padded with one
            ' space on each side.
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            TabSettings.Text = LoadLangString("0070")
            CfsGroup.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate

            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate

            TabTypeCode.Text = LoadLangString("0072")
            grpInputType.Text = " " & LoadLangString("0073") & " "
            grpOutputType.Text = " " & LoadLangString("0074") & " "
            cmdRestoreCodeOutput.Text = g_strCmdRestore
            cmdUpdateCodeOutput.Text = g_strCmdUpdate

            TabWiFi.Text = " " & LoadLangString("0511")
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate

            DigitalOutputGroup.Text = " " & LoadLangString("1020") & " "
            DigitalInputGroup.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "
            AnalogOutputGroup.Text = " " & LoadLangString("1022") & " "
            ' The three analog tabs share one language id and differ only by the " Tab1" to "
            ' Tab3" suffix.
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            'Font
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
            TabSettings.Font = g_fFontA8
            CfsGroup.Font = g_fFontA8
            cmdCommFailSafe0.Font = g_fFontA675
            cmdCommFailSafe1.Font = g_fFontA675
            lblAQ0CFS.Font = g_fFontA8
            txtAQ0CFS.Font = g_fFontA9
            lblAQ1CFS.Font = g_fFontA8
            txtAQ1CFS.Font = g_fFontA9
            lblTimeoutCFS.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblmsec.Font = g_fFontA9

            grpPODO.Font = g_fFontA8
            cmdPowerOnDO0.Font = g_fFontA675
            cmdPowerOnDO1.Font = g_fFontA675
            lblAQ0POAO.Font = g_fFontA8
            txtAQ0POAO.Font = g_fFontA9
            lblAQ1POAO.Font = g_fFontA8
            txtAQ1POAO.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA8
            cmdUpdateCFS.Font = g_fFontA8

            TabTypeCode.Font = g_fFontA8
            grpInputType.Font = g_fFontA8

            lblTCAI0.Font = g_fFontC8
            lblTCAI1.Font = g_fFontC8
            lblTCAI2.Font = g_fFontC8
            lblTCAI3.Font = g_fFontC8
            ' Looping to UBound covers every combo box placed in cboInputCode above, four in all.
            For X = 0 To UBound(cboInputCode)
                cboInputCode(X).Font = g_fFontA8
            Next
            grpOutputType.Font = g_fFontA8
            lblTCAQ0.Font = g_fFontC8
            lblTCAQ1.Font = g_fFontC8
            cboCodeOut0.Font = g_fFontA8
            cboCodeOut1.Font = g_fFontA8
            cmdRestoreCode.Font = g_fFontA8
            cmdUpdateCode.Font = g_fFontA8

            TabWiFi.Font = g_fFontA8
            lblMode.Font = g_fFontA8
            cboMode.Font = g_fFontA825
            chkEncryption.Font = g_fFontA8
            IdLabel.Font = g_fFontA8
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
            IpAddressLabel.Font = g_fFontA8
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
            grpAIOffset.Font = g_fFontA8
            ' The range text is built with g_sDecimalSeparator between the digits. With a comma
            ' separator it reads "-327,67 ~ 327,67", and with a period it reads "-327.67 ~
            ' 327.67".
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "
            lblMisceCalibration.Font = g_fFontA825
            MiscAnalog0Label.Font = g_fFontC8
            txtAIOffset0.Font = g_fFontA825
            DegreeLabel0.Font = g_fFontA825
            MiscAnalog1Label.Font = g_fFontC8
            txtAIOffset1.Font = g_fFontA825
            DegreeLabel1.Font = g_fFontA825
            MiscAnalog2Label.Font = g_fFontC8
            txtAIOffset2.Font = g_fFontA825
            DegreeLabel2.Font = g_fFontA825
            MiscAnalog3Label.Font = g_fFontC8
            txtAIOffset3.Font = g_fFontA825
            DegreeLabel3.Font = g_fFontA825

            cmdRestoreMisc.Font = g_fFontA8
            cmdUpdateMisc.Font = g_fFontA8

            DigitalOutputGroup.Font = g_fFontA9
            lblHexDO.Font = g_fFontC9
            txtDO.Font = g_fFontA9
            ' Both buttons held in cmdDO get the smaller g_fFontA625 font.
            For X = 0 To UBound(cmdDO)
                cmdDO(X).Font = g_fFontA625
            Next
            DigitalOutputCaption1Label.Font = g_fFontA8
            DigitalOutputCaption2Label.Font = g_fFontA8

            DigitalInputGroup.Font = g_fFontA9
            lblHexDI.Font = g_fFontC9
            txtDI.Font = g_fFontA9
            DigitalInput0Label.Font = g_fFontA675
            DigitalInput1Label.Font = g_fFontA675
            DigitalInputCaptionLabel.Font = g_fFontA8
            BurnoutCaptionLabel.Font = g_fFontA8

            grpBurnoutSignal.Font = g_fFontA9
            lblHexBurnout.Font = g_fFontC9
            txtBurnOut.Font = g_fFontA9
            Analog0Label.Font = g_fFontC75
            Analog1Label.Font = g_fFontC75
            Analog2Label.Font = g_fFontC75
            Analog3Label.Font = g_fFontC75
            BurnoutLegend1Label.Font = g_fFontA8
            BurnoutLegend2Label.Font = g_fFontA8
            BurnoutLegend3Label.Font = g_fFontA8
            BurnoutLegend4Label.Font = g_fFontA8

            AnalogOutputGroup.Font = g_fFontA9
            Output0Label.Font = g_fFontA8
            txtAQ0.Font = g_fFontA9
            AnalogOutput0Button.Font = g_fFontA9
            Output1Label.Font = g_fFontA8
            txtAQ1.Font = g_fFontA9
            AnalogOutput1Button.Font = g_fFontA9
            AnalogOutputCaption1Label.Font = g_fFontA8
            AnalogOutputCaption2Label.Font = g_fFontA8
            '==============================================================================
            'Initialization
            SSTabAnalog.Font = g_fFontA825
            TabAnalog1.Font = g_fFontA8
            ' Grid cell fonts are set through RowsDefaultCellStyle, so every row, including rows
            ' added later, uses the same font.
            GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
            GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog3.Font = g_fFontA8
            GridAI3.RowsDefaultCellStyle.Font = g_fFontA8
            '==============================================================================
        End If

        ' The station text is cut from the selected tree node's text. When the second character is
        ' "*", everything from the fourth character on is taken and g_flgUpdate becomes True.
        ' Otherwise the text after the first ")" is taken and g_flgUpdate becomes False. For
        ' example, "(*)12" gives "12" with editing on, and "(3)12" finds ")" at position 3 and
        ' also gives "12", but with editing off.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sStation = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' If the text has no ")", InStr returns 0 and Mid starts at position 1, so the whole
            ' node text is taken.
            iStartColumn = InStr(g_SelectedNode.Text, ")")
            sStation = Mid(g_SelectedNode.Text, iStartColumn + 1, Len(g_SelectedNode.Text) - iStartColumn)
            g_flgUpdate = False
        End If
        ' g_flgQueryDIDO is set True on every load, whichever kind of node was selected.
        g_flgQueryDIDO = True

        'Enable Control on Ranger
        txtAQ0CFS.Enabled = g_flgUpdate : txtAQ1CFS.Enabled = g_flgUpdate : txtAQ0POAO.Enabled = g_flgUpdate : txtAQ1POAO.Enabled = g_flgUpdate
        ' These settings inputs and their Restore and Update buttons follow g_flgUpdate, so only
        ' nodes marked with "*" can be edited. The Wi-Fi controls are switched by the same rule,
        ' but only after ReadWiFi has run further down.
        txtTimeoutCFS.Enabled = g_flgUpdate : cmdRestoreCFS.Enabled = g_flgUpdate : cmdUpdateCFS.Enabled = g_flgUpdate

        For X = 0 To UBound(cboInputCode)
            cboInputCode(X).Enabled = g_flgUpdate
        Next
        cboCodeOut0.Enabled = g_flgUpdate : cboCodeOut1.Enabled = g_flgUpdate
        cmdRestoreCode.Enabled = g_flgUpdate : cmdUpdateCode.Enabled = g_flgUpdate

        txtLPort.Enabled = g_flgUpdate : txtRPort.Enabled = g_flgUpdate
        For X = 0 To UBound(txtAIOffset)
            txtAIOffset(X).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate : cmdUpdateMisc.Enabled = g_flgUpdate

        'Status bar
        If g_isEthernetConnected = True Then
            ' The status bar shows the connection type and server IP for Ethernet, or the serial
            ' protocol with its baud rate and settings otherwise. Status2 always shows the station
            ' number.
            frmMainMDI.Status1.Text = g_strConnectType : frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol : frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        ' Querying is allowed again before the reads below start.
        g_flgStopQuerying = False 'For Querying to read parameters

        Dim sSerialNum As String = ""
        ' When g_sGartatiaKey holds the literal text "GartatiaKey", the module is not read. A
        ' fixed 24-character value is used instead, which the split below turns into
        ' "0001-0002-0003-0004-0005-0006".
        If g_sGartatiaKey = "GartatiaKey" Then
            sSerialNum = "000100020003000400050006"
        Else
            ' Six registers starting at 214 are requested from g_iStation. Over TCP, a result
            ' shorter than 24 characters triggers exactly one more attempt. The serial paths are
            ' not retried, and a protocol other than "RTU" or "ASCII" leaves the value empty.
            If _useTcp = True Then
                '6 registers
                sSerialNum = Modbus03H_TCP(g_iStation, 214, 6, False)
                If Len(sSerialNum) < 24 Then sSerialNum = Modbus03H_TCP(g_iStation, 214, 6, False) 'Read again
            Else
                If g_sProtocol = "RTU" Then
                    '6 registers
                    sSerialNum = Modbus03H_RTU(g_iStation, 214, 6, False)
                ElseIf g_sProtocol = "ASCII" Then
                    '6 registers
                    sSerialNum = Modbus03H_ASCII(g_iStation, 214, 6, False)
                End If
            End If
        End If

        Dim s1, s2, S3, s4, S5, s6 As String
        ' An empty result leaves the label blank. Otherwise the text is cut into six groups of
        ' four characters joined by dashes. A shorter result still gets all five dashes, because
        ' Mid past the end returns an empty string, so 20 characters show as
        ' "aaaa-bbbb-cccc-dddd-eeee-".
        If sSerialNum = "" Then
            lblSerialNumber.Text = sSerialNum
        Else
            s1 = Mid(sSerialNum, 1, 4)
            s2 = Mid(sSerialNum, 5, 4)
            S3 = Mid(sSerialNum, 9, 4)
            s4 = Mid(sSerialNum, 13, 4)
            S5 = Mid(sSerialNum, 17, 4)
            s6 = Mid(sSerialNum, 21, 4)

            lblSerialNumber.Text = s1 & "-" & s2 & "-" & S3 & "-" & s4 & "-" & S5 & "-" & s6
        End If

        ' Communication parameters are read using the node text. g_iPreBaudRate then copies
        ' g_iBaudRate as it stands after that read.
        ReadModuleCommParameters(g_SelectedNode.Text)

        g_iPreBaudRate = g_iBaudRate

        ' The outcome is judged from g_strErrMessage right after the parameter read. Exactly "OK"
        ' shows "Polling" with the first image of Image16. Any other text, including the COM-port
        ' disconnected message, calls ClearDIDOForTimeout with "Disconnected".
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If

        '-----Comm Fail Safe--
        ReadCFS(False)

        '-----Power On D/O--
        ReadPODO(False)

        'When Open the Form, Read Code
        ReadAIType(False)
        ' The settings groups are read one after another, each with False passed: comm fail safe,
        ' power-on outputs, input type codes, output type codes, Wi-Fi, and then the miscellaneous
        ' values.
        ReadAQType(False)

        'When Open the Form, Read Code
        ReadWiFi(False)

        'When Open the Form, Read Restore Page Data and Dignostic Page Data
        ReadMisc(False)
        ' m_flgBypassScanIP is reset only after all the group reads above have finished.
        m_flgBypassScanIP = False

        'Disable "Update"
        cboMode.Enabled = g_flgUpdate : chkEncryption.Enabled = g_flgUpdate : txtSSID.Enabled = g_flgUpdate : cboChannel.Enabled = g_flgUpdate : txtPassword.Enabled = g_flgUpdate
        ' These Wi-Fi inputs and buttons are enabled only after ReadWiFi has run, with the same
        ' g_flgUpdate rule as the other settings.
        cboPower.Enabled = g_flgUpdate : cboProtocolWiFi.Enabled = g_flgUpdate
        cmdRestoreWiFi.Enabled = g_flgUpdate : cmdUpdateWiFi.Enabled = g_flgUpdate

        '*************************************************
        'Read the setting of Mode
        '*************************************************
        SetLayout(cboMode.Text)
        ' SetLayout receives the mode text as it stands after the reads. TimerSearch then starts,
        ' and grids 2 and 3 are read; GridAI1 is not read here.
        TimerSearch.Enabled = True
        ReadGridAI2()
        ReadGridAI3()
        '*************************************************

        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' This releases the paint lock taken at the start. Together with the cursor resets below,
        ' it must run on every way out of this handler, so any early exit added above needs the
        ' same restores.
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False

        ' m_flgLoaded becomes True as the very last step, after g_isTreeProcessing is cleared and
        ' every read and layout call has finished.
        m_flgLoaded = True
    End Sub
#End Region

End Class
