' Prepares the module settings form each time it loads and fills it from the connected device. On
' a first load (g_flgReloadFrom False) it attaches the form to the MDI parent, gathers designer
' controls into indexed arrays, lays out the two analog output grids, and applies localized texts
' and fonts; a reload skips all of that. Every load then decides from the selected tree node
' whether fields are editable, updates the MDI status bar, reads the serial number over Modbus,
' reads the communication parameters, and loads each settings group before starting TimerSearch.
' Window redraw stays locked and wait cursors stay on from the start until the end, when
' m_flgLoaded is set.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load handler; the order matters: control arrays must be filled before later code indexes
    ''' them, g_flgUpdate must be known before the Enabled block, and the device reads come after
    ''' the status bar and serial number so they run against the station and protocol already shown.
    ''' </summary>
    Public Sub frm1026_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' i and j are loop indices; j is also reused as the GridAQ2 row-header counter and k as
        ' the GridAQ1 row-header counter.
        Dim i, j, k As Integer
        Dim strSerialNumberA, strSerialNumberB, strSerialNumberC As String
        Dim strSerialNumberD, strSerialNumberE, strSerialNumberF As String
        Dim pos As Integer
        Dim strSerialNumber As String


        ' Both this form and the tree form show the wait cursor; both are set back to Default only
        ' at the end of this handler.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        frmTree.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' Suppresses repainting of the MDI parent while hundreds of control properties change;
        ' LockWindowUpdate(0) near the end releases it, and Windows lets only one window be locked
        ' this way at a time.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Adds the current scroll value to each container's Top, so the stored positions do not
        ' depend on where VScrollBar1 sits when the form loads.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop6 = SSTabAQ.Top + VScrollBar1.Value
        iTop7 = SSTabAnalog.Top + VScrollBar1.Value

        If g_flgReloadFrom = True Then                                                                              ' Connect sucessful but not yet open the sub form
        Else
            ' Everything from here to the matching End If runs only when g_flgReloadFrom is False;
            ' on a reload the controls keep the arrays, grid layout, texts and fonts set by the
            ' earlier load.
            Me.MdiParent = frmMainMDI

            '2020/11/19 Add, for __CFS
            picModule.Location = New System.Drawing.Point(3, 5)
            ' Reads the DO channel count from the global module tables, so g_iModuleIndex and
            ' g_iModInfoIndex must already point at the selected module before the form loads.
            _digitalOutputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh 'Pre-config DO channels
            ' Copies designer radio buttons into arrays indexed by channel 0 to 2, so other
            ' handlers can loop over channels instead of naming each control; each channel has two
            ' options, kept in two parallel arrays.
            ZeroStateRadios(0) = optAQ0ABDCFS
            ZeroStateRadios(1) = optAQ1ABDCFS
            ZeroStateRadios(2) = optAQ2ABDCFS
            optAQn1ABDCFS(0) = optAQ01ABDCFS
            optAQn1ABDCFS(1) = optAQ11ABDCFS
            optAQn1ABDCFS(2) = optAQ21ABDCFS

            '2020/11/27 Add, for __POAO
            _digitalOutputZeroOptions(0) = optAQ0ABDPOAO
            ' Same pairing as the CFS radios above: _digitalOutputZeroOptions and optAQn1ABDPOAO
            ' hold the two choices for each of channels 0 to 2.
            _digitalOutputZeroOptions(1) = optAQ1ABDPOAO
            _digitalOutputZeroOptions(2) = optAQ2ABDPOAO
            optAQn1ABDPOAO(0) = optAQ01ABDPOAO
            optAQn1ABDPOAO(1) = optAQ11ABDPOAO
            optAQn1ABDPOAO(2) = optAQ21ABDPOAO

            ' Six PWM checkboxes, indices 0 to 5, and below them three AB phase checkboxes,
            ' indices 0 to 2.
            PwmCheckBoxes(0) = chkPWM0
            PwmCheckBoxes(1) = chkPWM1
            PwmCheckBoxes(2) = chkPWM2
            PwmCheckBoxes(3) = chkPWM3
            PwmCheckBoxes(4) = chkPWM4
            PwmCheckBoxes(5) = chkPWM5

            chkABPhase(0) = chkABPhase0
            chkABPhase(1) = chkABPhase1
            chkABPhase(2) = chkABPhase2

            '2020/12/14 Add
            txtAQOffset(0) = txtAQOffset0
            ' txtAQOffset and txtAQOffset_10 each hold six text boxes; the Enabled loop further
            ' down walks UBound(txtAQOffset) and uses the same index in txtAQOffset_10, so the two
            ' arrays must keep the same length.
            txtAQOffset(1) = txtAQOffset1
            txtAQOffset(2) = txtAQOffset2
            txtAQOffset(3) = txtAQOffset3
            txtAQOffset(4) = txtAQOffset4
            txtAQOffset(5) = txtAQOffset5

            txtAQOffset_10(0) = txtAQOffset10
            txtAQOffset_10(1) = txtAQOffset11
            txtAQOffset_10(2) = txtAQOffset12
            txtAQOffset_10(3) = txtAQOffset13
            txtAQOffset_10(4) = txtAQOffset14
            txtAQOffset_10(5) = txtAQOffset15

            ' Three DO buttons; the font loop below walks UBound(cmdDO), so it follows the array
            ' size rather than a fixed count.
            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1
            cmdDO(2) = cmdDO2

            With GridAQ1
                ' Six rows, one per AQ0 to AQ5; column 9 is narrowed to its minimum width and
                ' hidden, though its cells are still filled with empty text below.
                .RowCount = 6
                .Columns(9).Width = .Columns(9).MinimumWidth
                .Columns(9).Visible = False
            End With

            ' Styles cells in groups of four columns by j Mod 4: columns 0 and 1 take the first
            ' background, 2 and 3 the second, 4 and 5 the first again, and so on. For example
            ' column 6 gives 6 Mod 4 = 2, so second background and right alignment; column 7 gives
            ' 3, so second background and blue text.
            For i = 0 To GridAQ1.RowCount - 1
                For j = 0 To GridAQ1.ColumnCount - 1
                    If j Mod 4 = 0 Then
                        GridAQ1.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                        GridAQ1.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf j Mod 4 = 1 Then
                        GridAQ1.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                        GridAQ1.Rows(i).Cells(j).Style.ForeColor = System.Drawing.Color.Blue
                    ElseIf j Mod 4 = 2 Then
                        GridAQ1.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                        GridAQ1.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf j Mod 4 = 3 Then
                        GridAQ1.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                        GridAQ1.Rows(i).Cells(j).Style.ForeColor = System.Drawing.Color.Blue
                    End If
                    ' Runs after the Mod 4 branch, so it overrides any alignment set there; the
                    ' unit columns 1, 3, 5, 7 and 11 end up centered, while hidden column 9 is
                    ' left out.
                    If j = 1 OrElse j = 3 OrElse j = 5 OrElse j = 7 OrElse j = 11 Then GridAQ1.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Next
            Next
            ' Unit captions per column: 1, 3, 5 and 11 read mA, 7 reads %, and 9 stays empty; rows
            ' 0 to 2 and rows 3 to 5 get identical values.
            GridAQ1.Rows(0).Cells(1).Value = "mA"
            GridAQ1.Rows(1).Cells(1).Value = "mA"
            GridAQ1.Rows(2).Cells(1).Value = "mA"

            GridAQ1.Rows(0).Cells(3).Value = "mA"
            GridAQ1.Rows(1).Cells(3).Value = "mA"
            GridAQ1.Rows(2).Cells(3).Value = "mA"

            GridAQ1.Rows(0).Cells(5).Value = "mA"
            GridAQ1.Rows(1).Cells(5).Value = "mA"
            GridAQ1.Rows(2).Cells(5).Value = "mA"

            GridAQ1.Rows(0).Cells(7).Value = "%"
            GridAQ1.Rows(1).Cells(7).Value = "%"
            GridAQ1.Rows(2).Cells(7).Value = "%"

            GridAQ1.Rows(0).Cells(9).Value = ""
            GridAQ1.Rows(1).Cells(9).Value = ""
            GridAQ1.Rows(2).Cells(9).Value = ""

            GridAQ1.Rows(0).Cells(11).Value = "mA"
            GridAQ1.Rows(1).Cells(11).Value = "mA"
            GridAQ1.Rows(2).Cells(11).Value = "mA"

            GridAQ1.Rows(3).Cells(1).Value = "mA"
            GridAQ1.Rows(4).Cells(1).Value = "mA"
            GridAQ1.Rows(5).Cells(1).Value = "mA"

            GridAQ1.Rows(3).Cells(3).Value = "mA"
            GridAQ1.Rows(4).Cells(3).Value = "mA"
            GridAQ1.Rows(5).Cells(3).Value = "mA"

            GridAQ1.Rows(3).Cells(5).Value = "mA"
            GridAQ1.Rows(4).Cells(5).Value = "mA"
            GridAQ1.Rows(5).Cells(5).Value = "mA"

            GridAQ1.Rows(3).Cells(7).Value = "%"
            GridAQ1.Rows(4).Cells(7).Value = "%"
            GridAQ1.Rows(5).Cells(7).Value = "%"

            GridAQ1.Rows(3).Cells(9).Value = ""
            GridAQ1.Rows(4).Cells(9).Value = ""
            GridAQ1.Rows(5).Cells(9).Value = ""

            GridAQ1.Rows(3).Cells(11).Value = "mA"
            GridAQ1.Rows(4).Cells(11).Value = "mA"
            GridAQ1.Rows(5).Cells(11).Value = "mA"

            ' k counts only real rows, so the headers read AQ0 to AQ5 even if the grid shows a
            ' placeholder new row, which is skipped and left unlabelled.
            k = 0
            For Each Row As DataGridViewRow In GridAQ1.Rows
                If Row.IsNewRow Then
                    ' No header for placeholder New Row.
                Else
                    Row.HeaderCell.Value = "AQ" & k
                    Row.HeaderCell.Style.Font = g_fFontA8
                    k = k + 1
                End If
            Next

            ' Same six rows as GridAQ1, but here columns 1, 5 and 9 are narrowed and hidden.
            With GridAQ2
                .RowCount = 6
                .Columns(1).Width = .Columns(1).MinimumWidth
                .Columns(1).Visible = False
                .Columns(5).Width = .Columns(5).MinimumWidth
                .Columns(5).Visible = False
                .Columns(9).Width = .Columns(9).MinimumWidth
                .Columns(9).Visible = False
            End With
            For i = 0 To GridAQ2.RowCount - 1
                For j = 0 To GridAQ2.ColumnCount - 1
                    If j Mod 4 = 0 Then
                        GridAQ2.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                        GridAQ2.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf j Mod 4 = 1 Then
                        GridAQ2.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor
                        GridAQ2.Rows(i).Cells(j).Style.ForeColor = System.Drawing.Color.Blue
                    ElseIf j Mod 4 = 2 Then
                        GridAQ2.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                        GridAQ2.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    ElseIf j Mod 4 = 3 Then
                        GridAQ2.Rows(i).Cells(j).Style.BackColor = m_GridCellBgColor2
                        GridAQ2.Rows(i).Cells(j).Style.ForeColor = System.Drawing.Color.Blue
                    End If
                    ' Unlike GridAQ1, column 5 is not in this list, so it keeps whatever alignment
                    ' the Mod 4 branch gave it; since 5 Mod 4 = 1 sets only the fore color, it
                    ' keeps its default alignment.
                    If j = 1 OrElse j = 3 OrElse j = 7 OrElse j = 11 Then GridAQ2.Rows(i).Cells(j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                Next
            Next
            ' Hidden columns 1, 5 and 9 get empty text except row 2 of column 5, which gets a
            ' degree sign; visible columns 3, 7 and 11 read mA in all six rows.
            GridAQ2.Rows(0).Cells(1).Value = ""
            GridAQ2.Rows(1).Cells(1).Value = ""
            GridAQ2.Rows(2).Cells(1).Value = ""

            GridAQ2.Rows(0).Cells(3).Value = "mA"
            GridAQ2.Rows(1).Cells(3).Value = "mA"
            GridAQ2.Rows(2).Cells(3).Value = "mA"

            GridAQ2.Rows(0).Cells(5).Value = ""
            GridAQ2.Rows(1).Cells(5).Value = ""
            GridAQ2.Rows(2).Cells(5).Value = "°"

            GridAQ2.Rows(0).Cells(7).Value = "mA"
            GridAQ2.Rows(1).Cells(7).Value = "mA"
            GridAQ2.Rows(2).Cells(7).Value = "mA"

            GridAQ2.Rows(0).Cells(9).Value = ""
            GridAQ2.Rows(1).Cells(9).Value = ""
            GridAQ2.Rows(2).Cells(9).Value = ""

            GridAQ2.Rows(0).Cells(11).Value = "mA"
            GridAQ2.Rows(1).Cells(11).Value = "mA"
            GridAQ2.Rows(2).Cells(11).Value = "mA"

            GridAQ2.Rows(3).Cells(1).Value = ""
            GridAQ2.Rows(4).Cells(1).Value = ""
            GridAQ2.Rows(5).Cells(1).Value = ""

            GridAQ2.Rows(3).Cells(3).Value = "mA"
            GridAQ2.Rows(4).Cells(3).Value = "mA"
            GridAQ2.Rows(5).Cells(3).Value = "mA"

            GridAQ2.Rows(3).Cells(5).Value = ""
            GridAQ2.Rows(4).Cells(5).Value = ""
            GridAQ2.Rows(5).Cells(5).Value = ""

            GridAQ2.Rows(3).Cells(7).Value = "mA"
            GridAQ2.Rows(4).Cells(7).Value = "mA"
            GridAQ2.Rows(5).Cells(7).Value = "mA"

            GridAQ2.Rows(3).Cells(9).Value = ""
            GridAQ2.Rows(4).Cells(9).Value = ""
            GridAQ2.Rows(5).Cells(9).Value = ""

            GridAQ2.Rows(3).Cells(11).Value = "mA"
            GridAQ2.Rows(4).Cells(11).Value = "mA"
            GridAQ2.Rows(5).Cells(11).Value = "mA"

            ' j is free again because the styling loops have finished, so it serves as the header
            ' counter, giving AQ0 to AQ5 for the real rows.
            j = 0
            For Each Row As DataGridViewRow In GridAQ2.Rows
                If Row.IsNewRow Then
                    ' No header for placeholder New Row.
                Else
                    Row.HeaderCell.Value = "AQ" & j
                    Row.HeaderCell.Style.Font = g_fFontA8
                    j = j + 1
                End If
            Next

            '------------------------------------------------------------------------------------------------------------------------------------
            lblStation.Text = LoadLangString("1000")
            ' Label texts come from LoadLangString by key, and the button captions from shared
            ' global strings, so the whole form follows the current language setting.
            lblBaudRate.Text = LoadLangString("1003")
            lblParity.Text = LoadLangString("1004")
            lblDataBit.Text = LoadLangString("1005")
            lblStopBit.Text = LoadLangString("1006")
            lblProtocol.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") + " :"
            lblFirmware.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate
            ' The code-type tab, its six labels and six combo boxes use the small font, while the
            ' two command buttons below use the larger one.
            TabTypeCode.Font = g_fFontA8
            lblCode0.Font = g_fFontA8
            cboCodeOut0.Font = g_fFontA8
            lblCode1.Font = g_fFontA8
            cboCodeOut1.Font = g_fFontA8
            lblCode2.Font = g_fFontA8
            cboCodeOut2.Font = g_fFontA8
            lblCode3.Font = g_fFontA8
            cboCodeOut3.Font = g_fFontA8
            lblCode4.Font = g_fFontA8
            cboCodeOut4.Font = g_fFontA8
            lblCode5.Font = g_fFontA8
            cboCodeOut5.Font = g_fFontA8
            cmdRestoreCode.Font = g_fFontA9
            cmdUpdateCode.Font = g_fFontA9
            cmdRestoreCode.Text = g_strCmdRestore
            cmdUpdateCode.Text = g_strCmdUpdate

            '---------------Enabled Tab ------------------------------
            TabEnabled.Font = g_fFontA8
            ' Enabled tab: one group of six PWM checkboxes and one group of three AB phase
            ' checkboxes, each group titled from the language table.
            grpPMWEnabled.Text = LoadLangString("0164")
            grpPMWEnabled.Font = g_fFontA8
            chkPWM0.Font = g_fFontA8
            chkPWM1.Font = g_fFontA8
            chkPWM2.Font = g_fFontA8
            chkPWM3.Font = g_fFontA8
            chkPWM4.Font = g_fFontA8
            chkPWM5.Font = g_fFontA8
            grpABPhaseEnabled.Text = LoadLangString("0165")
            grpABPhaseEnabled.Font = g_fFontA8
            chkABPhase0.Font = g_fFontA8
            chkABPhase1.Font = g_fFontA8
            chkABPhase2.Font = g_fFontA8
            lblTip1.Text = LoadLangString("0162")
            lblTip1.Font = g_fFontA8
            lblTip2.Text = LoadLangString("0163")
            lblTip2.Font = g_fFontA8

            cmdRestoreEnabled.Font = g_fFontA9
            cmdUpdateEnabled.Font = g_fFontA9
            cmdRestoreEnabled.Text = g_strCmdRestore
            cmdUpdateEnabled.Text = g_strCmdUpdate
            '------- Miscellaneous ------
            '2020/12/14 Add
            TabMisc.Text = LoadLangString("0079")  'Mislenaneous
            ' Miscellaneous tab, added alongside the txtAQOffset arrays filled above; it holds the
            ' two groups of six offset text boxes.
            TabMisc.Font = g_fFontA8
            '------- AQ Offseet ------------------------------------------------------------------------------------------------------------------------------------------
            grpAQOffset.Font = g_fFontA8
            lblMisceCalibration.Font = g_fFontA825
            MiscLabel0.Font = g_fFontA8
            txtAQOffset0.Font = g_fFontA9
            MiscLabel1.Font = g_fFontA8
            txtAQOffset1.Font = g_fFontA9
            MiscLabel2.Font = g_fFontA8
            txtAQOffset2.Font = g_fFontA9
            MiscLabel3.Font = g_fFontA8
            txtAQOffset3.Font = g_fFontA9
            MiscLabel4.Font = g_fFontA8
            txtAQOffset4.Font = g_fFontA9
            MiscLabel5.Font = g_fFontA8
            txtAQOffset5.Font = g_fFontA9

            grpAQOffset10.Font = g_fFontA8
            lblMisceCalibration10.Font = g_fFontA825
            lblMisAQ10.Font = g_fFontA8
            txtAQOffset10.Font = g_fFontA9
            lblMisAQ11.Font = g_fFontA8
            txtAQOffset11.Font = g_fFontA9
            lblMisAQ12.Font = g_fFontA8
            txtAQOffset12.Font = g_fFontA9
            lblMisAQ13.Font = g_fFontA8
            txtAQOffset13.Font = g_fFontA9
            lblMisAQ14.Font = g_fFontA8
            txtAQOffset14.Font = g_fFontA9
            lblMisAQ15.Font = g_fFontA8
            txtAQOffset15.Font = g_fFontA9

            cmdRestoreMisc.Font = g_fFontA9
            cmdUpdateMisc.Font = g_fFontA9
            cmdRestoreMisc.Text = g_strCmdRestore
            cmdUpdateMisc.Text = g_strCmdUpdate
            '----------- Analog Input Configuration ----------------
            TabAnalog1.Text = LoadLangString("1022") + " Tab1"
            TabAnalog2.Text = LoadLangString("1022") + " Tab2"

            grpARModules.Font = g_fFontA9 ' Set font after load string, otherwise the content will be garbled if chinese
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
            TimeoutUnitLabel.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9
            txtVer.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9
            ' From here the CFS tabs and the POAO tabs follow the same layout per kind of value:
            ' labels in the small font, text boxes in the larger one, six channels for most kinds
            ' and three for the ABA, ABF and ABD kinds.
            SSTabModule.Font = g_fFontA8
            '-------------------------------------------------
            '--用于CFS,Configuration Fail Safe
            TabCFS.Font = g_fFontA8
            '2020/11/27 Add
            TabCFS.Text = LoadLangString("1051") ' Configuration FailSafe
            TabAQCFS.Font = g_fFontA8
            Aq0CfsLabel.Font = g_fFontA8
            CfsLabel1.Font = g_fFontA8
            Aq2CfsLabel.Font = g_fFontA8
            Aq3CfsLabel.Font = g_fFontA8
            Aq4CfsLabel.Font = g_fFontA8
            Aq5CfsLabel.Font = g_fFontA8
            txtAQ0CFS.Font = g_fFontA9
            txtAQ1CFS.Font = g_fFontA9
            txtAQ2CFS.Font = g_fFontA9
            txtAQ3CFS.Font = g_fFontA9
            txtAQ4CFS.Font = g_fFontA9
            txtAQ5CFS.Font = g_fFontA9
            '--
            TabPACFS.Font = g_fFontA8
            lblAQ0PACFS.Font = g_fFontA8
            lblAQ1PACFS.Font = g_fFontA8
            lblAQ2PACFS.Font = g_fFontA8
            lblAQ3PACFS.Font = g_fFontA8
            lblAQ4PACFS.Font = g_fFontA8
            lblAQ5PACFS.Font = g_fFontA8
            txtAQ0PACFS.Font = g_fFontA9
            txtAQ1PACFS.Font = g_fFontA9
            txtAQ2PACFS.Font = g_fFontA9
            txtAQ3PACFS.Font = g_fFontA9
            txtAQ4PACFS.Font = g_fFontA9
            txtAQ5PACFS.Font = g_fFontA9
            '--
            TabPFCFS.Font = g_fFontA8
            lblAQ0PFCFS.Font = g_fFontA8
            lblAQ1PFCFS.Font = g_fFontA8
            lblAQ2PFCFS.Font = g_fFontA8
            lblAQ3PFCFS.Font = g_fFontA8
            lblAQ4PFCFS.Font = g_fFontA8
            lblAQ5PFCFS.Font = g_fFontA8
            txtAQ0PFCFS.Font = g_fFontA9
            txtAQ1PFCFS.Font = g_fFontA9
            txtAQ2PFCFS.Font = g_fFontA9
            txtAQ3PFCFS.Font = g_fFontA9
            txtAQ4PFCFS.Font = g_fFontA9
            txtAQ5PFCFS.Font = g_fFontA9
            lblPFCFS_Title.Font = g_fFontA8
            lblPFCFS.Font = g_fFontA8
            '--
            TabPRCFS.Font = g_fFontA8
            lblAQ0PRCFS.Font = g_fFontA8
            lblAQ1PRCFS.Font = g_fFontA8
            lblAQ2PRCFS.Font = g_fFontA8
            lblAQ3PRCFS.Font = g_fFontA8
            lblAQ4PRCFS.Font = g_fFontA8
            lblAQ5PRCFS.Font = g_fFontA8
            lblAQ0PRCFS_percent.Font = g_fFontA8
            lblAQ1PRCFS_percent.Font = g_fFontA8
            lblAQ2PRCFS_percent.Font = g_fFontA8
            lblAQ3PRCFS_percent.Font = g_fFontA8
            lblAQ4PRCFS_percent.Font = g_fFontA8
            lblAQ5PRCFS_percent.Font = g_fFontA8
            txtAQ0PRCFS.Font = g_fFontA9
            txtAQ1PRCFS.Font = g_fFontA9
            txtAQ2PRCFS.Font = g_fFontA9
            txtAQ3PRCFS.Font = g_fFontA9
            txtAQ4PRCFS.Font = g_fFontA9
            txtAQ5PRCFS.Font = g_fFontA9
            '--
            TabABACFS.Font = g_fFontA8
            lblAQ0ABACFS.Font = g_fFontA8
            lblAQ1ABACFS.Font = g_fFontA8
            lblAQ2ABACFS.Font = g_fFontA8
            txtAQ0ABACFS.Font = g_fFontA9
            txtAQ1ABACFS.Font = g_fFontA9
            txtAQ2ABACFS.Font = g_fFontA9
            '--
            TabABFCFS.Font = g_fFontA8
            AbfCfsLabel0.Font = g_fFontA8
            AbfCfsLabel1.Font = g_fFontA8
            AbfCfsLabel2.Font = g_fFontA8
            txtAQ0ABFCFS.Font = g_fFontA9
            txtAQ1ABFCFS.Font = g_fFontA9
            txtAQ2ABFCFS.Font = g_fFontA9
            lblABFCFS_Title.Font = g_fFontA8
            lblABFCFS.Font = g_fFontA8
            '--
            TabABDCFS.Font = g_fFontA8          ' Name = "Setting"
            grpAQ0ABDCFS.Font = g_fFontA8
            grpAQ1ABDCFS.Font = g_fFontA8
            grpAQ2ABDCFS.Font = g_fFontA8
            optAQ0ABDCFS.Font = g_fFontA8
            optAQ1ABDCFS.Font = g_fFontA8
            optAQ2ABDCFS.Font = g_fFontA8
            optAQ01ABDCFS.Font = g_fFontA8
            optAQ11ABDCFS.Font = g_fFontA8
            optAQ21ABDCFS.Font = g_fFontA8
            lblTimeoutCFS.Font = g_fFontA8
            txtTimeoutCFS.Font = g_fFontA9
            lblCFSsec.Font = g_fFontA8
            lblDisabled.Font = g_fFontA8
            ' The CFS timeout label is the only CFS text loaded from the language table here
            ' besides the tab caption.
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate

            '--用于POAO Setting
            TabPOAO.Font = g_fFontA8
            TabPOAO.Text = LoadLangString("1094") 'Power On As Outputs
            TabAQPOAO.Font = g_fFontA8
            PoaoLabel0.Font = g_fFontA8
            PoaoLabel1.Font = g_fFontA8
            PoaoLabel2.Font = g_fFontA8
            PoaoLabel3.Font = g_fFontA8
            PoaoLabel4.Font = g_fFontA8
            PoaoLabel5.Font = g_fFontA8
            txtAQ0POAO.Font = g_fFontA9
            txtAQ1POAO.Font = g_fFontA9
            txtAQ2POAO.Font = g_fFontA9
            txtAQ3POAO.Font = g_fFontA9
            txtAQ4POAO.Font = g_fFontA9
            txtAQ5POAO.Font = g_fFontA9
            '--
            TabPAPOAO.Font = g_fFontA8
            lblAQ0PAPOAO.Font = g_fFontA8
            lblAQ1PAPOAO.Font = g_fFontA8
            lblAQ2PAPOAO.Font = g_fFontA8
            lblAQ3PAPOAO.Font = g_fFontA8
            lblAQ4PAPOAO.Font = g_fFontA8
            lblAQ5PAPOAO.Font = g_fFontA8
            txtAQ0PAPOAO.Font = g_fFontA9
            txtAQ1PAPOAO.Font = g_fFontA9
            txtAQ2PAPOAO.Font = g_fFontA9
            txtAQ3PAPOAO.Font = g_fFontA9
            txtAQ4PAPOAO.Font = g_fFontA9
            txtAQ5PAPOAO.Font = g_fFontA9
            '--
            TabPFPOAO.Font = g_fFontA8
            lblAQ0PFPOAO.Font = g_fFontA8
            lblAQ1PFPOAO.Font = g_fFontA8
            lblAQ2PFPOAO.Font = g_fFontA8
            lblAQ3PFPOAO.Font = g_fFontA8
            lblAQ4PFPOAO.Font = g_fFontA8
            lblAQ5PFPOAO.Font = g_fFontA8
            txtAQ0PFPOAO.Font = g_fFontA9
            txtAQ1PFPOAO.Font = g_fFontA9
            txtAQ2PFPOAO.Font = g_fFontA9
            txtAQ3PFPOAO.Font = g_fFontA9
            txtAQ4PFPOAO.Font = g_fFontA9
            txtAQ5PFPOAO.Font = g_fFontA9
            lblPFPOAO_Title.Font = g_fFontA8
            lblPFPOAO.Font = g_fFontA8
            '--
            TabPRPOAO.Font = g_fFontA8
            lblAQ0PRPOAO.Font = g_fFontA8
            lblAQ1PRPOAO.Font = g_fFontA8
            lblAQ2PRPOAO.Font = g_fFontA8
            lblAQ3PRPOAO.Font = g_fFontA8
            lblAQ4PRPOAO.Font = g_fFontA8
            lblAQ5PRPOAO.Font = g_fFontA8
            lblAQ0PRPOAO_percent.Font = g_fFontA8
            lblAQ1PRPOAO_percent.Font = g_fFontA8
            lblAQ2PRPOAO_percent.Font = g_fFontA8
            lblAQ3PRPOAO_percent.Font = g_fFontA8
            lblAQ4PRPOAO_percent.Font = g_fFontA8
            lblAQ5PRPOAO_percent.Font = g_fFontA8
            txtAQ0PRPOAO.Font = g_fFontA9
            txtAQ1PRPOAO.Font = g_fFontA9
            txtAQ2PRPOAO.Font = g_fFontA9
            txtAQ3PRPOAO.Font = g_fFontA9
            txtAQ4PRPOAO.Font = g_fFontA9
            txtAQ5PRPOAO.Font = g_fFontA9
            '--
            TabABAPOAO.Font = g_fFontA8
            lblAQ0ABAPOAO.Font = g_fFontA8
            lblAQ1ABAPOAO.Font = g_fFontA8
            lblAQ2ABAPOAO.Font = g_fFontA8
            txtAQ0ABAPOAO.Font = g_fFontA9
            txtAQ1ABAPOAO.Font = g_fFontA9
            txtAQ2ABAPOAO.Font = g_fFontA9
            '--
            TabABFPOAO.Font = g_fFontA8
            lblAQ0ABFPOAO.Font = g_fFontA8
            lblAQ1ABFPOAO.Font = g_fFontA8
            lblAQ2ABFPOAO.Font = g_fFontA8
            txtAQ0ABFPOAO.Font = g_fFontA9
            txtAQ1ABFPOAO.Font = g_fFontA9
            txtAQ2ABFPOAO.Font = g_fFontA9
            lblABFPOAO_Title.Font = g_fFontA8
            lblABFPOAO.Font = g_fFontA8
            '--
            TabABDPOAO.Font = g_fFontA8          ' Name = "Setting"
            grpAQ0ABDPOAO.Font = g_fFontA8
            grpAQ1ABDPOAO.Font = g_fFontA8
            grpAQ2ABDPOAO.Font = g_fFontA8
            optAQ0ABDPOAO.Font = g_fFontA8
            optAQ1ABDPOAO.Font = g_fFontA8
            optAQ2ABDPOAO.Font = g_fFontA8
            optAQ01ABDPOAO.Font = g_fFontA8
            optAQ11ABDPOAO.Font = g_fFontA8
            optAQ21ABDPOAO.Font = g_fFontA8
            cmdRestorePOAO.Font = g_fFontA9
            cmdUpdatePOAO.Font = g_fFontA9
            cmdRestorePOAO.Text = g_strCmdRestore
            cmdUpdatePOAO.Text = g_strCmdUpdate
            '----------- Analog Output Configuration Tab ---------------
            SSTabAQ.Font = g_fFontA8
            TabAQ.Font = g_fFontA8
            lblAQ0.Font = g_fFontA8
            lblAQ1.Font = g_fFontA8
            lblAQ2.Font = g_fFontA8
            lblAQ3.Font = g_fFontA8
            lblAQ4.Font = g_fFontA8
            lblAQ5.Font = g_fFontA8
            txtAQ0.Font = g_fFontA9
            txtAQ1.Font = g_fFontA9
            txtAQ2.Font = g_fFontA9
            txtAQ3.Font = g_fFontA9
            txtAQ4.Font = g_fFontA9
            txtAQ5.Font = g_fFontA9
            '------
            TabPA.Font = g_fFontA8
            lblAQ0PA.Font = g_fFontA8
            lblAQ1PA.Font = g_fFontA8
            lblAQ2PA.Font = g_fFontA8
            lblAQ3PA.Font = g_fFontA8
            lblAQ4PA.Font = g_fFontA8
            lblAQ5PA.Font = g_fFontA8
            txtAQ0PA.Font = g_fFontA9
            txtAQ1PA.Font = g_fFontA9
            txtAQ2PA.Font = g_fFontA9
            txtAQ3PA.Font = g_fFontA9
            txtAQ4PA.Font = g_fFontA9
            txtAQ5PA.Font = g_fFontA9
            '-------
            TabPF.Font = g_fFontA8
            lblAQ0PF.Font = g_fFontA8
            lblAQ1PF.Font = g_fFontA8
            lblAQ2PF.Font = g_fFontA8
            lblAQ3PF.Font = g_fFontA8
            lblAQ4PF.Font = g_fFontA8
            lblAQ5PF.Font = g_fFontA8
            txtAQ0PF.Font = g_fFontA9
            txtAQ1PF.Font = g_fFontA9
            txtAQ2PF.Font = g_fFontA9
            txtAQ3PF.Font = g_fFontA9
            txtAQ4PF.Font = g_fFontA9
            txtAQ5PF.Font = g_fFontA9
            '--------
            TabPR.Font = g_fFontA8
            Aq0PrLabel.Font = g_fFontA8
            Aq1PrLabel.Font = g_fFontA8
            Aq2PrLabel.Font = g_fFontA8
            Aq3PrLabel.Font = g_fFontA8
            Aq4PrLabel.Font = g_fFontA8
            Aq5PrLabel.Font = g_fFontA8
            txtAQ0PR.Font = g_fFontA9
            txtAQ1PR.Font = g_fFontA9
            txtAQ2PR.Font = g_fFontA9
            txtAQ3PR.Font = g_fFontA9
            txtAQ4PR.Font = g_fFontA9
            txtAQ5PR.Font = g_fFontA9
            '-------
            TabABA.Font = g_fFontA8
            Aq0AbaLabel.Font = g_fFontA8
            Aq1AbaLabel.Font = g_fFontA8
            Aq2AbaLabel.Font = g_fFontA8
            txtAQ0ABA.Font = g_fFontA9
            txtAQ1ABA.Font = g_fFontA9
            txtAQ2ABA.Font = g_fFontA9
            '-------
            TabABF.Font = g_fFontA8
            Aq0AbfLabel.Font = g_fFontA8
            Aq1AbfLabel.Font = g_fFontA8
            Aq2AbfLabel.Font = g_fFontA8
            txtAQ0ABF.Font = g_fFontA9
            txtAQ1ABF.Font = g_fFontA9
            txtAQ2ABF.Font = g_fFontA9
            '---------- Analog Output Configuration Tab ---------------
            '---------- Digital Output Configuration Tab ----------- 
            For i = 0 To UBound(cmdDO)
                ' Digital output buttons use a smaller font than the rest of the form.
                cmdDO(i).Font = g_fFontA625
            Next
            '---------------------------------------------------------
            SSTabAnalog.Font = g_fFontA8
            TabAnalog1.Font = g_fFontA8
            TabAnalog2.Font = g_fFontA8
        End If

        ' Decides edit mode from the selected tree node: if the second character is an asterisk
        ' the fields become editable. For example text whose second character is * sets
        ' g_flgUpdate True; text such as "(1)ABC" takes the Else branch, where InStr finds ")" at
        ' 3 and the remainder from character 4 is taken, and g_flgUpdate becomes False.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strSerialNumber = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            pos = InStr(g_SelectedNode.Text, ")")
            strSerialNumber = Mid(g_SelectedNode.Text, pos + 1, Len(g_SelectedNode.Text) - pos)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True
        '------------------------------------------------------------------------------------------------------------------------------------
        txtTimeoutCFS.Enabled = g_flgUpdate
        cboCodeOut0.Enabled = g_flgUpdate
        cboCodeOut1.Enabled = g_flgUpdate
        cboCodeOut2.Enabled = g_flgUpdate
        cboCodeOut3.Enabled = g_flgUpdate
        cboCodeOut4.Enabled = g_flgUpdate
        cboCodeOut5.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePOAO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePOAO.Enabled = g_flgUpdate
        cmdRestoreCode.Enabled = g_flgUpdate
        cmdUpdateCode.Enabled = g_flgUpdate
        '**************************
        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ2CFS.Enabled = g_flgUpdate
        txtAQ3CFS.Enabled = g_flgUpdate
        txtAQ4CFS.Enabled = g_flgUpdate
        txtAQ5CFS.Enabled = g_flgUpdate
        '
        txtAQ0PACFS.Enabled = g_flgUpdate
        txtAQ1PACFS.Enabled = g_flgUpdate
        txtAQ2PACFS.Enabled = g_flgUpdate
        txtAQ3PACFS.Enabled = g_flgUpdate
        txtAQ4PACFS.Enabled = g_flgUpdate
        txtAQ5PACFS.Enabled = g_flgUpdate
        '
        txtAQ0PFCFS.Enabled = g_flgUpdate
        txtAQ1PFCFS.Enabled = g_flgUpdate
        txtAQ2PFCFS.Enabled = g_flgUpdate
        txtAQ3PFCFS.Enabled = g_flgUpdate
        txtAQ4PFCFS.Enabled = g_flgUpdate
        txtAQ5PFCFS.Enabled = g_flgUpdate
        '
        txtAQ0PRCFS.Enabled = g_flgUpdate
        txtAQ1PRCFS.Enabled = g_flgUpdate
        txtAQ2PRCFS.Enabled = g_flgUpdate
        txtAQ3PRCFS.Enabled = g_flgUpdate
        txtAQ4PRCFS.Enabled = g_flgUpdate
        txtAQ5PRCFS.Enabled = g_flgUpdate
        '
        txtAQ0ABACFS.Enabled = g_flgUpdate
        txtAQ1ABACFS.Enabled = g_flgUpdate
        txtAQ2ABACFS.Enabled = g_flgUpdate
        '
        txtAQ0ABFCFS.Enabled = g_flgUpdate
        txtAQ1ABFCFS.Enabled = g_flgUpdate
        txtAQ2ABFCFS.Enabled = g_flgUpdate
        '**************************
        '
        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate
        txtAQ2POAO.Enabled = g_flgUpdate
        txtAQ3POAO.Enabled = g_flgUpdate
        txtAQ4POAO.Enabled = g_flgUpdate
        txtAQ5POAO.Enabled = g_flgUpdate
        '
        txtAQ0PAPOAO.Enabled = g_flgUpdate
        txtAQ1PAPOAO.Enabled = g_flgUpdate
        txtAQ2PAPOAO.Enabled = g_flgUpdate
        txtAQ3PAPOAO.Enabled = g_flgUpdate
        txtAQ4PAPOAO.Enabled = g_flgUpdate
        txtAQ5PAPOAO.Enabled = g_flgUpdate
        '
        txtAQ0PFPOAO.Enabled = g_flgUpdate
        txtAQ1PFPOAO.Enabled = g_flgUpdate
        txtAQ2PFPOAO.Enabled = g_flgUpdate
        txtAQ3PFPOAO.Enabled = g_flgUpdate
        txtAQ4PFPOAO.Enabled = g_flgUpdate
        txtAQ5PFPOAO.Enabled = g_flgUpdate
        '
        txtAQ0PRPOAO.Enabled = g_flgUpdate
        txtAQ1PRPOAO.Enabled = g_flgUpdate
        txtAQ2PRPOAO.Enabled = g_flgUpdate
        txtAQ3PRPOAO.Enabled = g_flgUpdate
        txtAQ4PRPOAO.Enabled = g_flgUpdate
        txtAQ5PRPOAO.Enabled = g_flgUpdate
        '
        txtAQ0ABAPOAO.Enabled = g_flgUpdate
        txtAQ1ABAPOAO.Enabled = g_flgUpdate
        txtAQ2ABAPOAO.Enabled = g_flgUpdate
        '
        txtAQ0ABFPOAO.Enabled = g_flgUpdate
        txtAQ1ABFPOAO.Enabled = g_flgUpdate
        txtAQ2ABFPOAO.Enabled = g_flgUpdate
        '
        '---Enable or Disabled
        chkPWM0.Enabled = g_flgUpdate
        chkPWM1.Enabled = g_flgUpdate
        chkPWM2.Enabled = g_flgUpdate
        chkPWM3.Enabled = g_flgUpdate
        chkPWM4.Enabled = g_flgUpdate
        chkPWM5.Enabled = g_flgUpdate
        chkABPhase0.Enabled = g_flgUpdate
        chkABPhase1.Enabled = g_flgUpdate
        chkABPhase2.Enabled = g_flgUpdate
        '
        cmdRestoreEnabled.Enabled = g_flgUpdate
        cmdUpdateEnabled.Enabled = g_flgUpdate

        '2020/12/14 Add
        For i = 0 To UBound(txtAQOffset)
            txtAQOffset(i).Enabled = g_flgUpdate
            txtAQOffset_10(i).Enabled = g_flgUpdate
        Next
        cmdRestoreMisc.Enabled = g_flgUpdate
        cmdUpdateMisc.Enabled = g_flgUpdate
        '------------------------------------------------------------------------------------------------------------------------------------
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        ' Cleared before any Modbus exchange in this handler starts.
        g_flgStopQuerying = False

        strSerialNumber = ""
        ' When g_sGartatiaKey equals that literal a fixed string is used and no device read
        ' happens; otherwise function 03H reads 6 registers from address 214 over RTU or ASCII per
        ' g_sProtocol. Any other protocol value leaves the string empty.
        If g_sGartatiaKey = "GartatiaKey" Then
            strSerialNumber = "000100020003000400050006"
        Else
            '---Please DON'T remove

            If g_sProtocol = "RTU" Then
                strSerialNumber = Modbus03H_RTU(g_iStation, 214, 6, False)
            ElseIf g_sProtocol = "ASCII" Then
                strSerialNumber = Modbus03H_ASCII(g_iStation, 214, 6, False)
            End If
        End If

        ' An empty result leaves the label blank. Otherwise the text is cut into six 4-character
        ' groups joined by hyphens; the fixed string above becomes 0001-0002-0003-0004-0005-0006.
        ' Mid returns an empty string past the end, so an 8-character reply shows its two groups
        ' followed by four empty ones, as AAAA-BBBB----.
        If strSerialNumber = "" Then
            lblSerialNumber.Text = strSerialNumber
        Else
            strSerialNumberA = Mid(strSerialNumber, 1, 4)
            strSerialNumberB = Mid(strSerialNumber, 5, 4)
            strSerialNumberC = Mid(strSerialNumber, 9, 4)
            strSerialNumberD = Mid(strSerialNumber, 13, 4)
            strSerialNumberE = Mid(strSerialNumber, 17, 4)
            strSerialNumberF = Mid(strSerialNumber, 21, 4)
            lblSerialNumber.Text = strSerialNumberA & "-" & strSerialNumberB & "-" & strSerialNumberC _
                               & "-" & strSerialNumberD & "-" & strSerialNumberE & "-" & strSerialNumberF
        End If
        ' Pauses 10 ms between the serial number read and the parameter read that follows.
        System.Threading.Thread.Sleep(10)

        ' g_iPreBaudRate records g_iBaudRate as it stands right after this read.
        Call ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        ' "OK" switches the fourth status panel to Polling with the first image of Image16; any
        ' other value of g_strErrMessage ends in ClearFormForTimeout.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        ElseIf (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            'DO NOTHING
        Else
            Call ClearFormForTimeout("Disconnected")
        End If

        ' Each settings group is read with False as its argument, in the order CFS, POAO, type
        ' codes, Enabled, Miscellaneous; these reads run whichever branch the message check above
        ' took.
        ReadCFS(False)
        ReadPOAO(False)

        Call ReadAQType(False)
        Call ReadEnabled(False)

        '--- Add Miscellaneous   ----
        ReadMisc(False)

        ' TimerSearch is started before ReadGridAQ2, so the timer is already running while the
        ' grid data is read.
        TimerSearch.Enabled = True
        Call ReadGridAQ2()


        ' Group caption shows g_sCaption between spaces and the word Modbus.
        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' Releases the redraw lock taken at the start and restores both cursors, then clears
        ' g_isTreeProcessing so the tree can accept the next selection.
        Call LockWindowUpdate(0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        frmTree.Cursor = System.Windows.Forms.Cursors.Default
        g_isTreeProcessing = False

        ' Set last, so code that checks m_flgLoaded sees the form as loaded only after every read
        ' and every control setting above has finished.
        m_flgLoaded = True
    End Sub

End Class
