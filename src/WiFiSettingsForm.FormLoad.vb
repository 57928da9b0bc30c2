' Prepares the settings form each time it loads and fills it from the connected module. On a first
' load (g_flgReloadFrom not set) it makes the form an MDI child, gathers the numbered controls
' into the form's arrays, formats the three analog-input grids, and applies language strings and
' fonts; a reload skips all of that. Every load then decides from the selected tree node's text
' whether editing is allowed, updates the main window's status bar, and reads the serial number.
' It then reads the communication parameters and the other setting groups from the device. Screen
' drawing of the main window is locked for the whole sequence, and m_flgLoaded is set only at the
' very end.
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Management

Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's Load event and works mostly through shared globals (g_arrCOMModule,
    ''' g_iModuleIndex, g_iModInfoIndex, g_SelectedNode), which must already point at the chosen
    ''' module before the form is shown.
    ''' </summary>
    Private Sub frm1213_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim sComPort As String
        Dim aRow As DataGridViewRow
        Dim i0 As Integer
        Dim col0 As Integer
        Dim row As DataGridViewRow
        Dim i2 As Integer
        Dim col2 As Integer
        Dim row4 As DataGridViewRow
        Dim i4 As Integer
        Dim col4 As Integer
        Dim grid As DataGridView
        Dim j As Integer
        Dim grid2 As DataGridView
        Dim grid4 As DataGridView
        Dim k As Integer
        Dim sSerialNumber As String
        Dim sS0 As String
        Dim sS1 As String
        Dim sS2 As String
        Dim sS3 As String
        Dim sS4 As String
        Dim sS5 As String

        ' The wait cursor is set on both this form and the tree form; both are reset to the
        ' default only at the end of this handler.
        Me.Cursor = Cursors.WaitCursor : frmTree.Cursor = Cursors.WaitCursor

        ' Suspends redrawing of the main MDI window until LockWindowUpdate(0&) near the end, so
        ' any code added between the two calls must not leave the handler early.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Each of iTop1 to iTop7 stores a panel's Top plus the current VScrollBar1 value, so the
        ' stored figure does not depend on where the scroll bar sits when the form loads.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DigitalOutputGroup.Top + VScrollBar1.Value
        iTop4 = DigitalInputGroup.Top + VScrollBar1.Value
        iTop5 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop6 = AOGroupBox.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value

        ' Resets the disconnect counter so a new load starts counting from zero.
        g_iDisconnectedCount = 0

        ' Module IP, server IP and the two port strings are copied only for an Ethernet
        ' connection; for a serial connection the previous values of these fields are kept.
        If g_isEthernetConnected Then
            _moduleIp = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx

            ' Both "TCP" and "UDP" client types set _useTcp, so the serial-number read further
            ' down takes the Modbus03H_TCP path for either type.
            If g_strClientType = "TCP" OrElse g_strClientType = "UDP" Then
                _useTcp = True
            Else
                _useTcp = False
            End If
        Else
            _useTcp = False
        End If

        ' On a reload the whole block of control arrays, grid formatting, texts and fonts is
        ' skipped, because those were already applied on the first load; only the code after End
        ' If runs again.
        If g_flgReloadFrom Then

        Else
            ' Makes this form a child of the main MDI window; this happens only on the first load.
            Me.MdiParent = frmMainMDI

            picModule.Location = New System.Drawing.Point(3, 5)
            ' The DI and DO channel counts come from the same module-info entry that supplied the
            ' network settings above.
            _digitalInputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            DoChannelCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' Gathers the separately designed controls into indexed arrays so later loops can
            ' treat them as one group; cboInputCode is filled from index 0 to 3.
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

            _digitalInputPictures(0) = DiFirstPicture
            _digitalInputPictures(1) = DiSecondPicture

            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3

            ' textIP, textMask and textGway are filled from index 1 to 4, unlike the other arrays,
            ' which start at 0.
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

            '----------------------------------
            ' Analog Input Tab1 AI0~AI3
            '----------------------------------
            grid = GridAI1
            ' The grid needs at least 12 columns, because cells up to index 11 are written below.
            With grid
                .RowCount = 4

                ' Column 1 is shrunk to its minimum width before it is hidden.
                .Columns(1).Width = .Columns(1).MinimumWidth : .Columns(1).Visible = False

                ' Colours every cell by its column number modulo 4: columns 0 and 1 get
                ' m_GridCellBgColor, columns 2 and 3 get m_GridCellBgColor2, even positions are
                ' right-aligned and odd positions get blue text. For example, column 5 gives 1
                ' (first colour, blue) and column 6 gives 2 (second colour, right-aligned).
                For i0 = 0 To .RowCount - 1  'Background Color
                    For col0 = 0 To .ColumnCount - 1

                        If col0 Mod 4 = 0 Then
                            .Rows(i0).Cells(col0).Style.BackColor = m_GridCellBgColor
                            .Rows(i0).Cells(col0).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col0 Mod 4 = 1 Then
                            .Rows(i0).Cells(col0).Style.BackColor = m_GridCellBgColor
                            .Rows(i0).Cells(col0).Style.ForeColor = Color.Blue
                        ElseIf col0 Mod 4 = 2 Then
                            .Rows(i0).Cells(col0).Style.BackColor = m_GridCellBgColor2
                            .Rows(i0).Cells(col0).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col0 Mod 4 = 3 Then
                            .Rows(i0).Cells(col0).Style.BackColor = m_GridCellBgColor2
                            .Rows(i0).Cells(col0).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                ' Fills the unit cells in the odd columns 3 to 11: rows 0 and 1 show volts, rows 2
                ' and 3 show °C or °F alternately by column, and column 11 shows percent on every
                ' row.
                .Rows(0).Cells(3).Value = "V" : .Rows(1).Cells(3).Value = "V" : .Rows(2).Cells(3).Value = "°C" : .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "V" : .Rows(1).Cells(5).Value = "V" : .Rows(2).Cells(5).Value = "°F" : .Rows(3).Cells(5).Value = "°F"
                .Rows(0).Cells(7).Value = "V" : .Rows(1).Cells(7).Value = "V" : .Rows(2).Cells(7).Value = "°C" : .Rows(3).Cells(7).Value = "°C"
                .Rows(0).Cells(9).Value = "V" : .Rows(1).Cells(9).Value = "V" : .Rows(2).Cells(9).Value = "°F" : .Rows(3).Cells(9).Value = "°F"
                .Rows(0).Cells(11).Value = "%" : .Rows(1).Cells(11).Value = "%" : .Rows(2).Cells(11).Value = "%" : .Rows(3).Cells(11).Value = "%"


                ' j counts only data rows, so the new-row placeholder is skipped and the headers
                ' read AI0 to AI3.
                j = 0
                For Each aRow In .Rows
                    If aRow.IsNewRow = True Then Continue For
                    aRow.HeaderCell.Value = "AI" & j
                    aRow.HeaderCell.Style.Font = g_fFontC8

                    j = j + 1
                Next
            End With

            '----------------------------------
            ' Analog Input Tab2
            '----------------------------------
            grid2 = GridAI2
            ' The second tab uses the same colour pattern as the first, but it hides both column 1
            ' and column 7.
            With grid2
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth : .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth : .Columns(7).Visible = False

                For i2 = 0 To .RowCount - 1  'Background Color
                    For col2 = 0 To .ColumnCount - 1
                        If col2 Mod 4 = 0 Then
                            .Rows(i2).Cells(col2).Style.BackColor = m_GridCellBgColor
                            .Rows(i2).Cells(col2).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col2 Mod 4 = 1 Then
                            .Rows(i2).Cells(col2).Style.BackColor = m_GridCellBgColor
                            .Rows(i2).Cells(col2).Style.ForeColor = Color.Blue
                        ElseIf col2 Mod 4 = 2 Then
                            .Rows(i2).Cells(col2).Style.BackColor = m_GridCellBgColor2
                            .Rows(i2).Cells(col2).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col2 Mod 4 = 3 Then
                            .Rows(i2).Cells(col2).Style.BackColor = m_GridCellBgColor2
                            .Rows(i2).Cells(col2).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                ' Because column 7 is hidden here, the units go into columns 3, 5, 9 and 11, and
                ' column 11 holds °F rather than percent.
                .Rows(0).Cells(3).Value = "V" : .Rows(1).Cells(3).Value = "V" : .Rows(2).Cells(3).Value = "°C" : .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "V" : .Rows(1).Cells(5).Value = "V" : .Rows(2).Cells(5).Value = "°F" : .Rows(3).Cells(5).Value = "°F"
                .Rows(0).Cells(9).Value = "V" : .Rows(1).Cells(9).Value = "V" : .Rows(2).Cells(9).Value = "°C" : .Rows(3).Cells(9).Value = "°C"
                .Rows(0).Cells(11).Value = "V" : .Rows(1).Cells(11).Value = "V" : .Rows(2).Cells(11).Value = "°F" : .Rows(3).Cells(11).Value = "°F"

                j = 0
                For Each row In .Rows
                    If row.IsNewRow = True Then Continue For
                    row.HeaderCell.Value = "AI" & j
                    row.HeaderCell.Style.Font = g_fFontC8
                    j = j + 1
                Next
            End With

            '----------------------------------
            ' Analog Input Tab3
            '----------------------------------
            grid4 = GridAI3
            ' The third tab repeats the layout of the second exactly: columns 1 and 7 are hidden
            ' and the same units go in columns 3, 5, 9 and 11.
            With grid4
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth : .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth : .Columns(7).Visible = False

                For i4 = 0 To .RowCount - 1  'Background Color
                    For col4 = 0 To .ColumnCount - 1
                        If col4 Mod 4 = 0 Then
                            .Rows(i4).Cells(col4).Style.BackColor = m_GridCellBgColor
                            .Rows(i4).Cells(col4).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col4 Mod 4 = 1 Then
                            .Rows(i4).Cells(col4).Style.BackColor = m_GridCellBgColor
                            .Rows(i4).Cells(col4).Style.ForeColor = Color.Blue
                        ElseIf col4 Mod 4 = 2 Then
                            .Rows(i4).Cells(col4).Style.BackColor = m_GridCellBgColor2
                            .Rows(i4).Cells(col4).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf col4 Mod 4 = 3 Then
                            .Rows(i4).Cells(col4).Style.BackColor = m_GridCellBgColor2
                            .Rows(i4).Cells(col4).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                .Rows(0).Cells(3).Value = "V" : .Rows(1).Cells(3).Value = "V" : .Rows(2).Cells(3).Value = "°C" : .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "V" : .Rows(1).Cells(5).Value = "V" : .Rows(2).Cells(5).Value = "°F" : .Rows(3).Cells(5).Value = "°F"
                .Rows(0).Cells(9).Value = "V" : .Rows(1).Cells(9).Value = "V" : .Rows(2).Cells(9).Value = "°C" : .Rows(3).Cells(9).Value = "°C"
                .Rows(0).Cells(11).Value = "V" : .Rows(1).Cells(11).Value = "V" : .Rows(2).Cells(11).Value = "°F" : .Rows(3).Cells(11).Value = "°F"

                j = 0
                For Each row4 In .Rows
                    If row4.IsNewRow = True Then Continue For
                    row4.HeaderCell.Value = "AI" & j
                    row4.HeaderCell.Style.Font = g_fFontC8
                    j = j + 1
                Next
            End With

            ' Captions come from LoadLangString by string ID; the shared g_strCmdUpdate and
            ' g_strCmdRestore texts are used for every Update and Restore button.
            lblStation.Text = LoadLangString("1000")
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") & " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            'Tab Settings
            TabSettings.Text = LoadLangString("0070")
            ' Group-box captions are padded with a space on each side, which keeps a small gap
            ' between the caption and the frame line.
            CFSGroupBox.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate

            'Tab Code
            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate
            TabTypeCode.Text = LoadLangString("0072")
            grpInputType.Text = " " & LoadLangString("0073") & " "
            grpOutputType.Text = " " & LoadLangString("0074") & " "
            cmdRestoreCodeOutput.Text = g_strCmdRestore
            cmdUpdateCodeOutput.Text = g_strCmdUpdate

            'Tab WiFi
            TabWiFi.Text = " " & LoadLangString("0511")
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate

            DigitalOutputGroup.Text = " " & LoadLangString("1020") & " "
            DigitalInputGroup.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "

            AOGroupBox.Text = " " & LoadLangString("1022") & " "

            ' All three analog tabs share string 1023 and differ only in the " Tab1", " Tab2" or "
            ' Tab3" suffix.
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"

            grpARModules.Font = g_fFontA9

            'Module Settings
            lblStation.Font = g_fFontA9 : lblHex.Font = g_fFontA9 : txtHex.Font = g_fFontA9 : lblDec.Font = g_fFontA9 : txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9 : cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9 : cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9 : txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9 : cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9 : cboProtocol.Font = g_fFontA9
            lblTimeout.Font = g_fFontA9 : txtTimeout.Font = g_fFontA9
            lblms.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9 : txtVer.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9

            SSTabModule.Font = g_fFontA825
            TabSettings.Font = g_fFontA8

            CFSGroupBox.Font = g_fFontA8
            cmdCommFailSafe0.Font = g_fFontA675 : cmdCommFailSafe1.Font = g_fFontA675
            AQ0CFSLabel.Font = g_fFontA8 : txtAQ0CFS.Font = g_fFontA9
            AQ1CFSLabel.Font = g_fFontA8 : txtAQ1CFS.Font = g_fFontA9
            lblTimeoutCFS.Font = g_fFontA9 : txtTimeoutCFS.Font = g_fFontA9
            lblmsec.Font = g_fFontA9

            grpPODO.Font = g_fFontA8
            cmdPowerOnDO0.Font = g_fFontA675 : cmdPowerOnDO1.Font = g_fFontA675
            AQ0POAOLabel.Font = g_fFontA8 : txtAQ0POAO.Font = g_fFontA9
            AQ1POAOLabel.Font = g_fFontA8 : txtAQ1POAO.Font = g_fFontA9

            cmdRestoreCFS.Font = g_fFontA8 : cmdUpdateCFS.Font = g_fFontA8

            TabTypeCode.Font = g_fFontA8
            grpInputType.Font = g_fFontA8
            lblTCAI0.Font = g_fFontC8 : lblTCAI1.Font = g_fFontC8 : lblTCAI2.Font = g_fFontC8 : lblTCAI3.Font = g_fFontC8
            ' UBound is used instead of a fixed count, so the loop covers however many combo boxes
            ' were placed in cboInputCode above.
            For k = 0 To UBound(cboInputCode)
                cboInputCode(k).Font = g_fFontA8
            Next

            grpOutputType.Font = g_fFontA8
            TCAQ0Label.Font = g_fFontC8 : TCAQ1Label.Font = g_fFontC8
            cboCodeOut0.Font = g_fFontA8 : cboCodeOut1.Font = g_fFontA8
            cmdRestoreCode.Font = g_fFontA8 : cmdUpdateCode.Font = g_fFontA8

            TabWiFi.Font = g_fFontA8
            lblMode.Font = g_fFontA8 : cboMode.Font = g_fFontA825
            chkEncryption.Font = g_fFontA8
            lblID.Font = g_fFontA8 : txtID.Font = g_fFontA825
            lblSSID.Font = g_fFontA8 : txtSSID.Font = g_fFontA825
            lblChannel.Font = g_fFontA8 : cboChannel.Font = g_fFontA825
            lblPassword.Font = g_fFontA8 : lblTip.Font = g_fFontA8 : txtPassword.Font = g_fFontA825
            lblPower.Font = g_fFontA8 : cboPower.Font = g_fFontA825
            lblProtocolWiFi.Font = g_fFontA8 : cboProtocolWiFi.Font = g_fFontA825
            lblMAC.Font = g_fFontA8 : txtMAC.Font = g_fFontA825

            optDHCP.Font = g_fFontA8 : optUseIP.Font = g_fFontA8
            lblIP.Font = g_fFontA8 : lblMask.Font = g_fFontA8 : lblGateway.Font = g_fFontA8

            grpPort.Font = g_fFontA8
            lblLPort.Font = g_fFontA8 : txtLPort.Font = g_fFontA825
            lblRPort.Font = g_fFontA8 : txtRPort.Font = g_fFontA825

            cmdRestoreWiFi.Font = g_fFontA8 : cmdUpdateWiFi.Font = g_fFontA8

            'Tab: Misc
            TabMisc.Font = g_fFontA8
            grpAIOffset.Font = g_fFontA8
            ' The offset-range caption is built with the current decimal separator; with "," it
            ' reads "-327,67 ~ 327,67", and with "." it reads "-327.67 ~ 327.67".
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "
            lblMisceCalibration.Font = g_fFontA825
            lblMisAI0.Font = g_fFontC8 : txtAIOffset0.Font = g_fFontA825 : lblDeg0.Font = g_fFontA825
            lblMisAI1.Font = g_fFontC8 : txtAIOffset1.Font = g_fFontA825 : lblDeg1.Font = g_fFontA825
            lblMisAI2.Font = g_fFontC8 : txtAIOffset2.Font = g_fFontA825 : lblDeg2.Font = g_fFontA825
            lblMisAI3.Font = g_fFontC8 : txtAIOffset3.Font = g_fFontA825 : lblDeg3.Font = g_fFontA825
            cmdRestoreMisc.Font = g_fFontA8 : cmdUpdateMisc.Font = g_fFontA8
            '--------------------------------

            '==============================================================================================================
            'DO
            DigitalOutputGroup.Font = g_fFontA9

            lblHexDO.Font = g_fFontC9 : txtDO.Font = g_fFontA9
            ' This loop sizes over cmdDO, which holds two buttons after the assignments above.
            For k = 0 To UBound(cmdDO)
                cmdDO(k).Font = g_fFontA625
            Next
            lbl00017.Font = g_fFontA8 : lbl00018.Font = g_fFontA8
            'end DO

            'DI
            DigitalInputGroup.Font = g_fFontA9

            lblHexDI.Font = g_fFontC9
            txtDI.Font = g_fFontA9
            DiFirstLabel.Font = g_fFontA675
            DiSecondLabel.Font = g_fFontA675
            lbl00001.Font = g_fFontA8 : lbl00002.Font = g_fFontA8
            'end DI

            'Burn-Out Signal
            grpBurnoutSignal.Font = g_fFontA9
            lblHexBurnout.Font = g_fFontC9
            txtBurnOut.Font = g_fFontA9
            AiChannelLabel0.Font = g_fFontC75
            AiChannelLabel1.Font = g_fFontC75
            AiChannelLabel2.Font = g_fFontC75
            AiChannelLabel3.Font = g_fFontC75
            BurnoutLabel1.Font = g_fFontA8
            BurnoutLabel2.Font = g_fFontA8
            BurnoutLabel3.Font = g_fFontA8
            BurnoutLabel4.Font = g_fFontA8
            'end Burn-Out Signal

            'AO

            AOGroupBox.Font = g_fFontA9
            AQ0Label.Font = g_fFontA8
            txtAQ0.Font = g_fFontA9
            AQ0Button.Font = g_fFontA9
            AQ1Label.Font = g_fFontA8
            txtAQ1.Font = g_fFontA9
            AQ1Button.Font = g_fFontA9
            Register40017Label.Font = g_fFontA8
            Register40018Label.Font = g_fFontA8

            'end AO

            Me.SSTabAnalog.Font = g_fFontA825
            ' Grid fonts are set through RowsDefaultCellStyle, so the font applies to rows without
            ' touching each cell.
            Me.TabAnalog1.Font = g_fFontA8 : Me.GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            Me.TabAnalog2.Font = g_fFontA8 : Me.GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            Me.TabAnalog3.Font = g_fFontA8 : Me.GridAI3.RowsDefaultCellStyle.Font = g_fFontA8

        End If

        ' The selected node's text decides editability. If its second character is "*", everything
        ' from the fourth character on is taken and editing is enabled. Otherwise the text after
        ' the first ")" is taken; for "(1)COM3", InStr gives 3 and Mid returns "COM3". If there is
        ' no ")", InStr returns 0 and the whole text is taken.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sComPort = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            i = InStr(g_SelectedNode.Text, ")")
            sComPort = Mid(g_SelectedNode.Text, i + 1, Len(g_SelectedNode.Text) - i)
            g_flgUpdate = False
        End If

        ' From here on, every load runs this part, whether or not it is a reload.
        g_flgQueryDIDO = True
        ' Each editable setting control and its Restore/Update buttons follow g_flgUpdate, so a
        ' node without the "*" marker shows its values read-only.
        txtAQ0CFS.Enabled = g_flgUpdate : txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ0POAO.Enabled = g_flgUpdate : txtAQ1POAO.Enabled = g_flgUpdate
        txtTimeoutCFS.Enabled = g_flgUpdate : cmdRestoreCFS.Enabled = g_flgUpdate : cmdUpdateCFS.Enabled = g_flgUpdate
        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Enabled = g_flgUpdate
        Next
        cboCodeOut0.Enabled = g_flgUpdate : cboCodeOut1.Enabled = g_flgUpdate
        cmdRestoreCode.Enabled = g_flgUpdate : cmdUpdateCode.Enabled = g_flgUpdate

        txtLPort.Enabled = g_flgUpdate : txtRPort.Enabled = g_flgUpdate

        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate : cmdUpdateMisc.Enabled = g_flgUpdate

        ' For Ethernet the status bar shows the connection type and server IP; for serial it shows
        ' the protocol name and the baud rate plus line settings.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol 'RTU, ASCII
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        ' Clears the stop flag so querying can run again after this load.
        g_flgStopQuerying = False '---Query Flag

        ' sSerialNumber starts empty, so it stays empty when none of the branches below apply, for
        ' example a protocol other than RTU or ASCII on a non-TCP link.
        sSerialNumber = ""
        ' When g_sGartatiaKey holds "GartatiaKey", a fixed 24-character string is used and the
        ' device is not queried.
        If g_sGartatiaKey = "GartatiaKey" Then
            sSerialNumber = "000100020003000400050006"
        ElseIf _useTcp Then
            ' Reads 6 registers starting at &HD6. For TCP the read is repeated once if fewer than
            ' 24 characters come back; the RTU and ASCII reads are not repeated.
            sSerialNumber = Modbus03H_TCP(g_iStation, &HD6S, 6, False)
            If Len(sSerialNumber) < 24 Then
                sSerialNumber = Modbus03H_TCP(g_iStation, &HD6S, 6, False)
            End If
        ElseIf g_sProtocol = "RTU" Then
            sSerialNumber = Modbus03H_RTU(g_iStation, &HD6S, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sSerialNumber = Modbus03H_ASCII(g_iStation, &HD6S, 6, False)
        End If
        ' An empty result just clears the label. Any other result is cut into six 4-character
        ' groups and joined with dashes, so "000100020003000400050006" becomes
        ' "0001-0002-0003-0004-0005-0006". A shorter string gives shorter or empty trailing
        ' groups.
        If sSerialNumber = "" Then
            lblSerialNumber.Text = sSerialNumber
        Else
            sS0 = Mid(sSerialNumber, 1, 4) : sS1 = Mid(sSerialNumber, 5, 4) : sS2 = Mid(sSerialNumber, 9, 4)
            sS3 = Mid(sSerialNumber, 13, 4) : sS4 = Mid(sSerialNumber, 17, 4) : sS5 = Mid(sSerialNumber, 21, 4)
            lblSerialNumber.Text = sS0 & "-" & sS1 & "-" & sS2 & "-" & sS3 & "-" & sS4 & "-" & sS5
        End If

        ' The code after this call judges the outcome from g_strErrMessage, and it records the
        ' baud rate read as g_iPreBaudRate.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' Only the exact text "OK" sets the status to Polling with the first image; any other
        ' message clears the DI/DO display as disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" OrElse g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If

        ' The setting groups are read one after another once the connection state is known; each
        ' read is passed False.
        ReadCFS(False) : ReadPODO(False)
        ReadAIType(False) : ReadAQType(False)
        ReadWiFi(False)
        ReadMisc(False)

        m_flgBypassScanIP = False

        '---quick setup
        cboMode.Enabled = g_flgUpdate : chkEncryption.Enabled = g_flgUpdate : txtSSID.Enabled = g_flgUpdate
        cboChannel.Enabled = g_flgUpdate : txtPassword.Enabled = g_flgUpdate
        cboPower.Enabled = g_flgUpdate : cboProtocolWiFi.Enabled = g_flgUpdate
        cmdRestoreWiFi.Enabled = g_flgUpdate : cmdUpdateWiFi.Enabled = g_flgUpdate 'wifi

        ' SetLayout uses whatever mode text cboMode holds after the WiFi read above.
        SetLayout(cboMode.Text)

        ' The search timer starts only after the initial reads are done.
        Me.TimerSearch.Enabled = True

        ReadGridAI2()
        ReadGridAI3()

        ' The module group caption is set from g_sCaption on every load, including reloads.
        grpARModules.Text = " " & g_sCaption & " Modbus "

        ' Releases the redraw lock taken at the start, so the main window paints all the changes
        ' at once.
        LockWindowUpdate(0&)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default

        ' Clears the tree's busy flag only after the form is fully set up.
        g_isTreeProcessing = False

        ' m_flgLoaded is set last, so it becomes True only when the whole load sequence has
        ' finished.
        m_flgLoaded = True

    End Sub

End Class
