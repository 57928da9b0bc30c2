' Prepares the module configuration form each time it loads. On a first load it binds individual
' controls into indexed arrays, styles the three analog grids, and applies language strings and
' fonts; a reload (g_flgReloadFrom set) skips all of that and keeps what the earlier load built.
' It then parses the selected tree node's text to decide whether editing is allowed and stores the
' answer in g_flgUpdate, which the editing controls' Enabled flags copy. Next it reads the serial
' number over Modbus TCP or RTU, chosen once through _useTcp, followed by the communication
' parameters, each settings tab and two grids, in a fixed order. Repainting of the MDI parent
' stays suspended and wait cursors stay shown until m_flgLoaded marks the load as finished.
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler. Everything it reads comes from globals such as g_iModuleIndex,
    ''' g_iModInfoIndex, g_SelectedNode and g_iStation, so the tree selection must have set them
    ''' before this form loads.
    ''' </summary>
    Public Sub frm1812_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i, j As Integer
        Dim sData, sSN1, sSN2, sSN3, sSN4, sSN5, sSN6, strExceptionName As String
        Dim iSelStart As Integer

        ' Both the form and the tree get a wait cursor, and both are set back to the default only
        ' at the very end, so the busy cursor covers all the reads below.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' LockWindowUpdate suppresses drawing of the MDI main window and its children until
        ' LockWindowUpdate(0) near the end, which hides the control-by-control restyling and
        ' filling from the user.
        LockWindowUpdate(frmMainMDI.Handle)

        '=== Save top positions
        iTop1 = grpARModules.Top + VScrollBar1.Value
        ' Adding VScrollBar1.Value to each Top records where the group sits with the scroll bar at
        ' zero. For example, Top 40 with the bar at 100 stores 140, so iTop1 to iTop6 hold the
        ' same values whatever the current scroll offset is.
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DiGroup.Top + VScrollBar1.Value
        iTop4 = grpBurnoutSignal.Top + VScrollBar1.Value
        iTop5 = AoGroup.Top + VScrollBar1.Value
        iTop6 = SSTabAnalog.Top + VScrollBar1.Value
        ' The disconnect counter starts again from zero for each load of the form.
        g_iDisconnectedCount = 0

        If g_isEthernetConnected Then
            ' _useTcp is fixed here for the whole load and decides whether the serial number read
            ' below uses Modbus03H_TCP or Modbus03H_RTU.
            _useTcp = True
            ' Addresses and ports come from the selected module's info entry; m_sServerIP later
            ' feeds the status bar and the link text.
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
        Else
            ' On the serial path m_sIP, m_sServerIP and the ports are not touched, so they keep
            ' whatever an earlier load stored.
            _useTcp = False
        End If
        ' With g_flgReloadFrom set, every step up to the matching End If is skipped: control
        ' arrays, grid styling, captions and fonts stay as a previous load left them, and only the
        ' query part after End If runs again.
        If g_flgReloadFrom Then
        Else
            ' Makes the form a child of the main MDI window and pins the module picture near the
            ' top-left corner.
            MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            '*******************************************************************************************
            '*  Use control array to init controls
            '*
            '*******************************************************************************************

            '=== Set Default Index
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh

            '=== DI Input code
            cboInputCode(0) = cboCode0
            ' Filling the control arrays lets later code address controls by index. The Font and
            ' Enabled loops below walk cboInputCode and txtAIOffset up to UBound, so these
            ' assignments must come before those loops.
            cboInputCode(1) = cboCode1
            cboInputCode(2) = cboCode2
            cboInputCode(3) = cboCode3

            '=== DI Picture
            picDI(0) = DigitalInputPicture0
            picDI(1) = DigitalInputPicture1

            '=== Burnout Picture
            picBurnOut(0) = picBurnOut0
            picBurnOut(1) = picBurnOut1
            picBurnOut(2) = picBurnOut2
            picBurnOut(3) = picBurnOut3

            '=== IP address textbox
            textIP(1) = txtIP1
            ' textIP, textMask and textGway are filled from index 1 to 4 rather than from 0, so
            ' any code walking them must start at 1.
            textIP(2) = txtIP2
            textIP(3) = txtIP3
            textIP(4) = txtIP4

            '=== Mask address textbox
            textMask(1) = txtMask1
            textMask(2) = txtMask2
            textMask(3) = txtMask3
            textMask(4) = txtMask4

            '=== Gateway address textbox
            textGway(1) = txtGway1
            textGway(2) = txtGway2
            textGway(3) = txtGway3
            textGway(4) = txtGway4

            '=== DI alias textbox
            txtDIAlias(0) = txtDI0
            txtDIAlias(1) = txtDI1

            '=== AQ alias textbox
            txtAQAlias(0) = txtAQAlias0
            txtAQAlias(1) = txtAQAlias1

            '=== AI alias textbox
            txtAIAlias(0) = txtAIAlias0
            txtAIAlias(1) = txtAIAlias1
            txtAIAlias(2) = txtAIAlias2
            txtAIAlias(3) = txtAIAlias3

            '=== AI offset textbox
            txtAIOffset(0) = txtAIOffset0
            txtAIOffset(1) = txtAIOffset1
            txtAIOffset(2) = txtAIOffset2
            txtAIOffset(3) = txtAIOffset3

            '********************************************************************************************


            '*******************************************************************************************
            '*  Init Analog Input Grid Value 
            '*
            '*******************************************************************************************
            With GridAI1
                ' Four rows, numbered AI0 to AI3 by the header loop below.
                .RowCount = 4
                '=== Set Value Column Invisible
                .Columns(1).Width = .Columns(1).MinimumWidth
                ' Column 1 is shrunk to its minimum width and then hidden, so it takes no space if
                ' it is shown again later.
                .Columns(1).Visible = False
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        ' Columns form bands of four. j Mod 4 of 0 and 1 take m_GridCellBgColor, 2
                        ' and 3 take m_GridCellBgColor2, and in each pair the first cell is
                        ' right-aligned and the second blue. For example, column 6 gives 2, so it
                        ' is right-aligned on the second colour, and column 9 gives 1, so it is
                        ' blue on the first.
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next

                Next

                '=== Set Unit of Column Raw Value
                .Rows(0).Cells(3).Value = "mA"
                ' Rows 0 and 1 show mA in both unit columns, while rows 2 and 3 show °C in one
                ' column and °F in the other. Columns 3, 5, 7, 9 and 11 all fall on j Mod 4 of 3
                ' or 1, so every unit is drawn in blue.
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"
                '=== Set Unit of Column Eng Unit
                .Rows(0).Cells(7).Value = "mA"
                .Rows(1).Cells(7).Value = "mA"
                .Rows(2).Cells(7).Value = "°C"
                .Rows(3).Cells(7).Value = "°C"
                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°F"
                .Rows(3).Cells(9).Value = "°F"
                '=== Set Unit of Column % of F.S.
                .Rows(0).Cells(11).Value = "%"
                ' Only GridAI1 has this column 11 "%" unit; the other two grids use column 11 for
                ' °F units instead.
                .Rows(1).Cells(11).Value = "%"
                .Rows(2).Cells(11).Value = "%"
                .Rows(3).Cells(11).Value = "%"
                '=== Set Row Header 
                i = 0
                For Each dgRow1 As DataGridViewRow In .Rows
                    ' The placeholder row a grid shows for adding entries is skipped, so the
                    ' counter, reset to 0 just before, numbers only the real rows from AI0 to AI3.
                    If dgRow1.IsNewRow Then
                    Else
                        dgRow1.HeaderCell.Value = "AI" & i
                        dgRow1.HeaderCell.Style.Font = g_fFontC8
                        i = i + 1
                    End If
                Next

            End With
            '********************************************************************************************


            '*******************************************************************************************
            '*  Init Output Grid Value
            '*
            '*******************************************************************************************
            With GridAI2
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth
                ' Unlike GridAI1, this grid also hides column 7, so no unit is written into column
                ' 7 and the second unit pair moves to columns 9 and 11.
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False

                ' Same four-column banding as GridAI1, with j Mod 4 choosing colour and alignment.
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                '=== Set Unit of Column Raw Value
                .Rows(0).Cells(3).Value = "mA"
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"
                '=== Set Unit of Column Eng Unit
                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°C"
                .Rows(3).Cells(9).Value = "°C"
                .Rows(0).Cells(11).Value = "mA"
                .Rows(1).Cells(11).Value = "mA"
                .Rows(2).Cells(11).Value = "°F"
                .Rows(3).Cells(11).Value = "°F"
                '=== Set Row Header 
                i = 0
                ' Header numbering again skips the placeholder row; i was reset to 0 after serving
                ' as the loop variable above.
                For Each dgRow2 As DataGridViewRow In .Rows
                    If dgRow2.IsNewRow Then
                    Else
                        dgRow2.HeaderCell.Value = "AI" & i
                        dgRow2.HeaderCell.Style.Font = g_fFontC8
                        i = i + 1
                    End If
                Next
            End With
            '*********************************************************************************************

            '*******************************************************************************************
            '*  Init Input Grid Value
            '*
            '*******************************************************************************************
            With GridAI3
                ' GridAI3 gets exactly the same layout as GridAI2: columns 1 and 7 hidden, the
                ' same banding, the same units and the same AI0 to AI3 headers.
                .RowCount = 4
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(7).Width = .Columns(7).MinimumWidth
                .Columns(7).Visible = False

                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 4 = 0 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 1 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        ElseIf j Mod 4 = 2 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf j Mod 4 = 3 Then
                            .Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                            .Rows(i).Cells(j).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                '=== Set Unit of Column Raw Value
                .Rows(0).Cells(3).Value = "mA"
                .Rows(1).Cells(3).Value = "mA"
                .Rows(2).Cells(3).Value = "°C"
                .Rows(3).Cells(3).Value = "°C"
                .Rows(0).Cells(5).Value = "mA"
                .Rows(1).Cells(5).Value = "mA"
                .Rows(2).Cells(5).Value = "°F"
                .Rows(3).Cells(5).Value = "°F"
                '=== Set Unit of Column Eng Unit
                .Rows(0).Cells(9).Value = "mA"
                .Rows(1).Cells(9).Value = "mA"
                .Rows(2).Cells(9).Value = "°C"
                .Rows(3).Cells(9).Value = "°C"
                .Rows(0).Cells(11).Value = "mA"
                .Rows(1).Cells(11).Value = "mA"
                .Rows(2).Cells(11).Value = "°F"
                .Rows(3).Cells(11).Value = "°F"
                '=== Set Row Header 
                i = 0
                For Each dgRow3 As DataGridViewRow In .Rows
                    If dgRow3.IsNewRow Then
                    Else
                        dgRow3.HeaderCell.Value = "AI" & i
                        dgRow3.HeaderCell.Style.Font = g_fFontC8
                        i = i + 1
                    End If
                Next
            End With
            '*******************************************************************************************

            '********************************************************************************************
            '* Reload new language string.
            '*
            '********************************************************************************************

            lblStation.Text = LoadLangString("1000")    '=== "Station"
            ' Captions come from the language table by key, with the English text in the trailing
            ' comments. Group captions below are padded with one space on each side.
            lblBaudRate.Text = LoadLangString("1003")  '=== "Baud Rate"
            lblParity.Text = LoadLangString("1004")    '=== "Parity"
            lblDataBit.Text = LoadLangString("1005")   '=== "Data Bit"
            lblStopBit.Text = LoadLangString("1006")   '=== "Stop Bit"
            lblProtocol.Text = LoadLangString("1007")  '=== "Protocol"
            lblFirmware.Text = LoadLangString("1008")  '=== "Firmware"
            lblTimeout.Text = LoadLangString("1014")   '=== "Timeout"
            ' The Restore and Update buttons on every tab share the global captions
            ' g_strCmdRestore and g_strCmdUpdate rather than their own language keys.
            cmdRestoreCFS.Text = g_strCmdRestore       '=== "Restore"
            cmdUpdateCFS.Text = g_strCmdUpdate         '=== "Update"
            cmdRestoreCode.Text = g_strCmdRestore     '=== "Restore"
            cmdUpdateCode.Text = g_strCmdUpdate        '=== "Update"

            '=== Tabstrip
            TabSettings.Text = LoadLangString("0070") '=== "Settings"
            grpCFS.Text = " " & LoadLangString("1051") & " "      '=== " Communication Fail Setting " 
            grpPODO.Text = " " & LoadLangString("1052") & " " '=== " Power On / Safe Mode Setting "
            TabTypeCode.Text = LoadLangString("0072")      '=== "Type Code"
            grpInputType.Text = " " & LoadLangString("0073") & " "         '=== " Input Code "
            grpOutputType.Text = " " & LoadLangString("0074") & " "           '=== " Output Code "
            ' Language entry 0511 is reused for this tab by replacing "WiFi" with "Ethernet" in
            ' the loaded text, and a leading space is added.
            TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet") '=== "Ethernet"
            cmdRestoreEthernet.Text = g_strCmdRestore     '=== "Restore"
            cmdUpdateEthernet.Text = g_strCmdUpdate        '=== "Update"

            '=== Tabstrip
            TabAlias.Text = LoadLangString("0221")           '=== "Alias"
            grpDIAlias.Text = " " & LoadLangString("1021") & " "                '=== "Digital Alias"
            grpAQAlias.Text = " " & LoadLangString("1022") & " "               '=== "Analog Output Alias"
            grpAIAlias.Text = " " & LoadLangString("1023") & " "               '=== "Analog Input Alias"
            cmdRestoreAlias.Text = g_strCmdRestore                                '=== "Restore"
            cmdUpdateAlias.Text = g_strCmdUpdate                           '=== "Update"
            cmdClearAlias.Text = LoadLangString("0077")                  '=== "Clear"
            cmdDefaultAlias.Text = LoadLangString("0078")                '=== "Default"

            TabMisc.Font = g_fFontA8
            grpAIOffset.Font = g_fFontA8
            ' The offset range caption is built with g_sDecimalSeparator, so it reads -327.67 ~
            ' 327.67 or -327,67 ~ 327,67 depending on the separator.
            grpAIOffset.Text = " Analog Input Offset Value(-327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67) "
            lblMisceCalibration.Font = g_fFontA825
            MiscAiLabel0.Font = g_fFontC8
            txtAIOffset0.Font = g_fFontA825
            DegreeLabel0.Font = g_fFontA825
            MiscAiLabel1.Font = g_fFontC8
            txtAIOffset1.Font = g_fFontA825
            DegreeLabel1.Font = g_fFontA825
            MiscAiLabel2.Font = g_fFontC8
            txtAIOffset2.Font = g_fFontA825
            DegreeLabel2.Font = g_fFontA825
            MiscAiLabel3.Font = g_fFontC8
            txtAIOffset3.Font = g_fFontA825
            DegreeLabel3.Font = g_fFontA825
            cmdRestoreMisc.Font = g_fFontA8 ' Restore
            cmdUpdateMisc.Font = g_fFontA8 '  Update


            ' The DI and AO groups reuse the alias captions 1021 and 1022, and the three analog
            ' tabs append " Tab1" to " Tab3" to the same caption 1023.
            DiGroup.Text = " " & LoadLangString("1021") & " "
            grpBurnoutSignal.Text = " " & LoadLangString("0071") & " "
            AoGroup.Text = " " & LoadLangString("1022") & " "
            TabAnalog1.Text = LoadLangString("1023") & " Tab1"
            TabAnalog2.Text = LoadLangString("1023") & " Tab2"
            TabAnalog3.Text = LoadLangString("1023") & " Tab3"
            '********************************************************************************************

            '********************************************************************************************
            '*  Init new font.
            '*
            '********************************************************************************************

            '=== AR modules
            grpARModules.Font = g_fFontA9
            ' All fonts are shared global Font objects, so the controls here hold references to
            ' them and do not create fonts of their own.
            lblStation.Font = g_fFontA9
            lblHex.Font = g_fFontA9
            txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9
            txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9
            txtBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9
            txtParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9
            txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9
            txtStopBit.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9
            txtProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            lblSN.Font = g_fFontA9
            lblSerialNumber.Font = g_fFontA9


            '=== SSTab 
            SSTabModule.Font = g_fFontA825

            '***** Tab Setting
            TabSettings.Font = g_fFontA8
            '=== Communication Fail Setting
            grpCFS.Font = g_fFontA8
            lblAQ0CFS.Font = g_fFontA8
            txtAQ0CFS.Font = g_fFontA9
            lblAQ1CFS.Font = g_fFontA8
            txtAQ1CFS.Font = g_fFontA9
            lblTimeout.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblmsec.Font = g_fFontA9
            '=== Power On / Safe Mode Setting
            grpPODO.Font = g_fFontA8
            lblAQ0POAO.Font = g_fFontA8
            txtAQ0POAO.Font = g_fFontA9
            lblAQ1POAO.Font = g_fFontA8
            txtAQ1POAO.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA8
            cmdUpdateCFS.Font = g_fFontA8

            '***** Tab Type Code
            TabTypeCode.Font = g_fFontA8
            grpInputType.Font = g_fFontA8
            lblTCAI0.Font = g_fFontC8
            lblTCAI1.Font = g_fFontC8
            lblTCAI2.Font = g_fFontC8
            lblTCAI3.Font = g_fFontC8
            ' The loop bound comes from the array, so it covers every combo stored in cboInputCode
            ' above.
            For i = 0 To UBound(cboInputCode)
                cboInputCode(i).Font = g_fFontA8
            Next
            grpOutputType.Font = g_fFontA8
            lblTCAQ0.Font = g_fFontC8
            lblTCAQ1.Font = g_fFontC8
            cboCodeOut0.Font = g_fFontA8
            cboCodeOut1.Font = g_fFontA8
            cmdRestoreCode.Font = g_fFontA8
            cmdUpdateCode.Font = g_fFontA8


            '********************************************************************************************
            '*  Init new font.
            '*
            '********************************************************************************************

            '***** Tab Ethernet
            TabEthernet.Font = g_fFontA8
            ' Ethernet tab controls take label and caption fonts from g_fFontA8 and entry fields
            ' from g_fFontA825.
            lblSSID.Font = g_fFontA8
            txtSSID.Font = g_fFontA825
            lnkToIP.Font = g_fFontA8
            lblPassword.Font = g_fFontA8
            txtPassword.Font = g_fFontA825
            lblID.Font = g_fFontA8
            txtID.Font = g_fFontA825
            lblProtocolEthernet.Font = g_fFontA8
            cboProtocolEthernet.Font = g_fFontA825
            lblMAC.Font = g_fFontA8
            txtMAC.Font = g_fFontA825
            lblAuto.Font = g_fFontA8
            txtAuto.Font = g_fFontA825
            lblAutoSec.Font = g_fFontA8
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
            cmdRestoreEthernet.Font = g_fFontA8
            cmdUpdateEthernet.Font = g_fFontA8

            '***** Tab Alias
            TabAlias.Font = g_fFontA8
            '=== Digital Alias
            grpDIAlias.Font = g_fFontA8
            ' Alias labels use g_fFontT675, and alias text boxes use g_fFontA825.
            lblADI0.Font = g_fFontT675
            txtDI0.Font = g_fFontA825
            lblADI1.Font = g_fFontT675
            txtDI1.Font = g_fFontA825
            '=== Analog Output Alias
            grpAQAlias.Font = g_fFontA8
            lblAAQ0.Font = g_fFontT675
            txtAQAlias0.Font = g_fFontA825
            lblAAQ1.Font = g_fFontT675
            txtAQAlias1.Font = g_fFontA825
            '=== Analog Input Alias
            grpAIAlias.Font = g_fFontA8
            lblAAI0.Font = g_fFontT675
            txtAIAlias0.Font = g_fFontA825
            lblAAI1.Font = g_fFontT675
            txtAIAlias1.Font = g_fFontA825
            lblAAI2.Font = g_fFontT675
            txtAIAlias2.Font = g_fFontA825
            lblAAI3.Font = g_fFontT675
            txtAIAlias3.Font = g_fFontA825
            '=== Button
            cmdRestoreAlias.Font = g_fFontA8
            cmdUpdateAlias.Font = g_fFontA8
            cmdClearAlias.Font = g_fFontA8
            cmdDefaultAlias.Font = g_fFontA8

            DiGroup.Font = g_fFontA9
            ' Hex value labels use g_fFontC9, while the value boxes beside them use g_fFontA9.
            lblHexDI.Font = g_fFontC9
            txtDI.Font = g_fFontA9
            DigitalInputLabel0.Font = g_fFontA675
            DigitalInputLabel1.Font = g_fFontA675
            InfoLabel1.Font = g_fFontA8
            InfoLabel2.Font = g_fFontA8


            grpBurnoutSignal.Font = g_fFontA9
            lblHexBurnout.Font = g_fFontC9
            txtBurnOut.Font = g_fFontA9

            AnalogInputLabel0.Font = g_fFontC75
            AnalogInputLabel1.Font = g_fFontC75
            AnalogInputLabel2.Font = g_fFontC75
            AnalogInputLabel3.Font = g_fFontC75
            BurnoutSignalLabel1.Font = g_fFontA8
            BurnoutSignalLabel2.Font = g_fFontA8
            BurnoutSignalLabel3.Font = g_fFontA8
            BurnoutSignalLabel4.Font = g_fFontA8

            AoGroup.Font = g_fFontA9
            lblAQ0.Font = g_fFontA8
            txtAQ0.Font = g_fFontA9
            cmdAQ0.Font = g_fFontA9
            lblAQ1.Font = g_fFontA8
            txtAQ1.Font = g_fFontA9
            cmdAQ1.Font = g_fFontA9
            AnalogOutputLabel1.Font = g_fFontA8
            AnalogOutputLabel2.Font = g_fFontA8

            SSTabAnalog.Font = g_fFontA825

            TabAnalog1.Font = g_fFontA8
            ' The grids' default row style supplies the font for every cell. The per-cell styles
            ' set above change only colours and alignment, so this font reaches all cells.
            GridAI1.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
            GridAI2.RowsDefaultCellStyle.Font = g_fFontA8
            TabAnalog3.Font = g_fFontA8
            GridAI3.RowsDefaultCellStyle.Font = g_fFontA8
        End If


        '**********************************************************************************************
        '*  Update the Modbus index and type of communication 
        '* 
        '**********************************************************************************************

        '=== Query data
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strExceptionName = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' Otherwise the name follows the first ")". For example, "(3)AB" gives iSelStart 3 and
            ' Mid(text, 4, 5 - 3) gives "AB", and editing is disabled. If no ")" exists, InStr
            ' returns 0 and the whole text is taken.
            iSelStart = InStr(g_SelectedNode.Text, ")")
            strExceptionName = Mid(g_SelectedNode.Text, iSelStart + 1, Len(g_SelectedNode.Text) - iSelStart)
            g_flgUpdate = False
        End If
        ' Querying of DI/DO is switched on for this form.
        g_flgQueryDIDO = True
        '=== Check auth 
        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate

        '=== Type Code page auth
        For i = 0 To UBound(cboInputCode)
            cboInputCode(i).Enabled = g_flgUpdate
        Next
        cboCodeOut0.Enabled = g_flgUpdate
        cboCodeOut1.Enabled = g_flgUpdate
        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate

        chkAuto.Enabled = g_flgUpdate
        txtAuto.Enabled = g_flgUpdate
        cmdRestoreEthernet.Enabled = g_flgUpdate
        cmdUpdateEthernet.Enabled = g_flgUpdate

        txtDI0.Enabled = g_flgUpdate
        txtDI1.Enabled = g_flgUpdate
        txtAQAlias0.Enabled = g_flgUpdate
        txtAQAlias1.Enabled = g_flgUpdate
        txtAIAlias0.Enabled = g_flgUpdate
        txtAIAlias1.Enabled = g_flgUpdate
        txtAIAlias2.Enabled = g_flgUpdate
        txtAIAlias3.Enabled = g_flgUpdate
        cmdClearAlias.Enabled = g_flgUpdate
        cmdDefaultAlias.Enabled = g_flgUpdate
        cmdRestoreAlias.Enabled = g_flgUpdate
        cmdUpdateAlias.Enabled = g_flgUpdate

        For i = 0 To UBound(txtAIOffset)
            txtAIOffset(i).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate

        ' The status bar shows the connection type and server IP for Ethernet, with a clickable
        ' link to that IP. For serial it shows the protocol, the settings text and the baud rate,
        ' and the link is hidden.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
            lnkToIP.Visible = True
            lnkToIP.Text = "http://" & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
            lnkToIP.Visible = False
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & CStr(g_iStation)
        ' Querying is re-enabled before any of the reads below run.
        g_flgStopQuerying = False

        sData = ""
        ' When g_sGartatiaKey equals this literal, a fixed 24-character string stands in for the
        ' device read, and no Modbus request is sent.
        If g_sGartatiaKey = "GartatiaKey" Then
            sData = "000100020003000400050006"
        Else
            If _useTcp Then
                ' Modbus function 03 reads holding registers; here it asks for 6 of them starting
                ' at 214 from g_iStation. The split below expects four characters per register, 24
                ' in all.
                sData = Modbus03H_TCP(g_iStation, 214, 6, False)
            Else
                sData = Modbus03H_RTU(g_iStation, 214, 6, False)
            End If
        End If

        ' An empty reply simply clears the serial number label.
        If sData = "" Then
            lblSerialNumber.Text = sData
        Else
            ' The reply is cut into six groups of four joined by dashes. For example,
            ' "000100020003000400050006" becomes "0001-0002-0003-0004-0005-0006". A shorter reply
            ' leaves trailing groups empty, because Mid past the end returns "".
            sSN1 = Mid(sData, 1, 4)
            sSN2 = Mid(sData, 5, 4)
            sSN3 = Mid(sData, 9, 4)
            sSN4 = Mid(sData, 13, 4)
            sSN5 = Mid(sData, 17, 4)
            sSN6 = Mid(sData, 21, 4)
            lblSerialNumber.Text = sSN1 & "-" & sSN2 & "-" & sSN3 & "-" & sSN4 & "-" & sSN5 & "-" & sSN6
        End If

        '=== Update  of Modbus index and Connect Type
        ReadModuleCommParameters(g_SelectedNode.Text)
        ' Records the baud rate as it stands after the module's communication parameters have been
        ' read.
        g_iPreBaudRate = g_iBaudRate

        ' "OK" sets the fourth status panel to "Polling" with the first image of Image16.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then

            ' Any message other than "OK" reaches this branch, because the branch above already
            ' handled "OK", so the DI/DO display is cleared with "Disconnected".
            ClearDIDOForTimeout("Disconnected")

        End If
        '=== Response INit Tab Value 
        '=== 初始只讀一次
        ReadCFS(False)
        ' Each settings tab is read once here, in this order. SetIP runs only after ReadEthernet,
        ' and m_flgBypassScanIP is cleared only after SetIP.
        ReadPODO(False)
        ReadAIType(False)
        ReadAQType(False)
        ReadEthernet(False)
        SetIP()
        ReadMisc(False)
        ReadData(1095, 2, 1)
        ReadData(1415, 4, 3)
        ReadData(1575, 2, 4)
        m_flgBypassScanIP = False
        '=== Set Ethernet text not edit able.
        txtSSID.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        txtID.Enabled = g_flgUpdate
        cboProtocolEthernet.Enabled = g_flgUpdate
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate
        cmdRestoreEthernet.Enabled = g_flgUpdate
        cmdUpdateEthernet.Enabled = g_flgUpdate

        ' The search timer starts only once the initial reads have completed.
        TimerSearch.Enabled = True

        ' =====
        ReadGridAI2()
        ReadGridAI3()

        '* Update subject text
        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' Releases the repaint lock taken at the start and restores both cursors.
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' The tree-processing flag is cleared, and m_flgLoaded is set last, so it becomes True
        ' only after every step above has run.
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub

End Class
