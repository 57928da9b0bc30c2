' Sets up and lays out a Modbus module settings screen inside the main MDI window. The load
' handler binds the numbered designer controls into indexed arrays, applies localized captions and
' shared fonts, and works out from the selected tree node's text whether editing is allowed. It
' then reads the module's settings plus 16 counter and 16 timer registers. Load stores each
' block's unscrolled Top in iTop1..iTop5, and VScrollBar1_ValueChanged subtracts the scroll value
' from those saved positions. Resize does nothing until Load sets m_flgLoaded at its very end, and
' when g_flgReloadFrom is True Load repeats only the access and reading steps.
Partial Public Class ModuleSettingsForm5
    Inherits Form

    ''' <summary>
    ''' Runs the full setup on first load and the reduced path on reload. It locks drawing of the
    ''' main MDI window and shows wait cursors on this form and frmTree, and only its last lines
    ''' undo both, so all work between happens without repaints.
    ''' </summary>
    Private Sub frm1060N_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim flgEnabledDisabled As Boolean
        Dim iDotPos As Integer
        Dim sValue As String
        Dim iCnt As Integer
        Dim iRow As Integer, iCol As Integer

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' LockWindowUpdate with the MDI handle freezes painting of that window and its children.
        ' The matching LockWindowUpdate(0) near the end releases it.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' Record the designed Top of each scrollable block. VScrollBar1_ValueChanged offsets from
        ' these saved values, so the current scroll value is added back to each Top.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = SSTab.Top + VScrollBar1.Value

        ' On reload, binding, captions and fonts are skipped. The control arrays and grid set up
        ' on an earlier full load are reused, and the saved Tops above are still recaptured.
        If g_flgReloadFrom = True Then GoTo ReloadFromGoTo
        ' Only the first load attaches the form to the MDI parent and pins picModule at (3, 5).
        ' The resize handler later sizes picModule from this origin.
        Me.MdiParent = frmMainMDI
        picModule.Location = New Point(3, 5)

        '----- Get Information from Array -----
        m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
        m_iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
        m_iAI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAICh
        m_iAO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAOCh
        m_sPassword = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPassword
        m_isPwdSet = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isPwdSet
        m_sVerified = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVerified
        m_isVerified = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).isVerified

        ' The designer controls are copied into arrays so later loops can address them by index.
        ' Each loop uses UBound of its own array, so an array and its controls must stay the same
        ' length.
        cmdDO(0) = cmdDO0
        cmdDO(1) = cmdDO1
        cmdDO(2) = cmdDO2
        cmdDO(3) = cmdDO3

        cmdCommFailSafe(0) = cmdCommFailSafe0
        cmdCommFailSafe(1) = cmdCommFailSafe1
        cmdCommFailSafe(2) = cmdCommFailSafe2
        cmdCommFailSafe(3) = cmdCommFailSafe3

        cmdPowerOnDO(0) = cmdPowerOnDO0
        cmdPowerOnDO(1) = cmdPowerOnDO1
        cmdPowerOnDO(2) = cmdPowerOnDO2
        cmdPowerOnDO(3) = cmdPowerOnDO3

        '----- DI -----
        picDI(0) = picDI0
        picDI(1) = picDI1
        picDI(2) = picDI2
        picDI(3) = picDI3
        picDI(4) = picDI4
        picDI(5) = picDI5
        picDI(6) = picDI6
        picDI(7) = picDI7

        '----- DO -----
        BitButtons(0) = bb0
        BitButtons(1) = bb1
        BitButtons(2) = bb2
        BitButtons(3) = bb3
        BitButtons(4) = bb4
        BitButtons(5) = bb5
        BitButtons(6) = bb6
        BitButtons(7) = bb7
        BitButtons(8) = bb8
        BitButtons(9) = bb9
        BitButtons(10) = bb10
        BitButtons(11) = bb11
        BitButtons(12) = bb12
        BitButtons(13) = bb13
        BitButtons(14) = bb14
        BitButtons(15) = bb15
        BitButtons(16) = bb16
        BitButtons(17) = bb17
        BitButtons(18) = bb18
        BitButtons(19) = bb19
        BitButtons(20) = bb20
        BitButtons(21) = bb21
        BitButtons(22) = bb22
        BitButtons(23) = bb23
        BitButtons(24) = bb24
        BitButtons(25) = bb25
        BitButtons(26) = bb26
        BitButtons(27) = bb27
        BitButtons(28) = bb28
        BitButtons(29) = bb29
        BitButtons(30) = bb30
        BitButtons(31) = bb31

        ' Indexes 0 to 3 hold CounterLabel controls and 4 to 15 hold ValueLabel controls. Together
        ' they form one 16-entry list that runs parallel to txtC.
        lblC(0) = CounterLabel0
        lblC(1) = CounterLabel1
        lblC(2) = CounterLabel2
        lblC(3) = CounterLabel3
        lblC(4) = ValueLabel4
        lblC(5) = ValueLabel5
        lblC(6) = ValueLabel6
        lblC(7) = ValueLabel7
        lblC(8) = ValueLabel8
        lblC(9) = ValueLabel9
        lblC(10) = ValueLabel10
        lblC(11) = ValueLabel11
        lblC(12) = ValueLabel12
        lblC(13) = ValueLabel13
        lblC(14) = ValueLabel14
        lblC(15) = ValueLabel15
        txtC(0) = txtC0
        txtC(1) = txtC1
        txtC(2) = txtC2
        txtC(3) = txtC3
        txtC(4) = txtC4
        txtC(5) = txtC5
        txtC(6) = txtC6
        txtC(7) = txtC7
        txtC(8) = txtC8
        txtC(9) = txtC9
        txtC(10) = txtC10
        txtC(11) = txtC11
        txtC(12) = txtC12
        txtC(13) = txtC13
        txtC(14) = txtC14
        txtC(15) = txtC15

        lblT(0) = TimerLabel0
        lblT(1) = TimerLabel1
        lblT(2) = TimerLabel2
        lblT(3) = TimerLabel3
        lblT(4) = TimerLabel4
        lblT(5) = TimerLabel5
        lblT(6) = TimerLabel6
        lblT(7) = TimerLabel7
        lblT(8) = TimerLabel8
        lblT(9) = TimerLabel9
        lblT(10) = TimerLabel10
        lblT(11) = TimerLabel11
        lblT(12) = TimerLabel12
        lblT(13) = TimerLabel13
        lblT(14) = TimerLabel14
        lblT(15) = TimerLabel15
        txtT(0) = txtT0
        txtT(1) = txtT1
        txtT(2) = txtT2
        txtT(3) = txtT3
        txtT(4) = txtT4
        txtT(5) = txtT5
        txtT(6) = txtT6
        txtT(7) = txtT7
        txtT(8) = txtT8
        txtT(9) = txtT9
        txtT(10) = txtT10
        txtT(11) = txtT11
        txtT(12) = txtT12
        txtT(13) = txtT13
        txtT(14) = txtT14
        txtT(15) = txtT15

        lblCounter(0) = lblCounter0
        lblCounter(1) = lblCounter1
        lblCounter(2) = lblCounter2
        lblCounter(3) = lblCounter3
        lblCounter(4) = lblCounter4
        lblCounter(5) = lblCounter5
        lblCounter(6) = lblCounter6
        lblCounter(7) = lblCounter7
        lblCounter(8) = lblCounter8
        lblCounter(9) = lblCounter9
        lblCounter(10) = lblCounter10
        lblCounter(11) = lblCounter11
        lblCounter(12) = lblCounter12
        lblCounter(13) = lblCounter13
        lblCounter(14) = lblCounter14
        lblCounter(15) = lblCounter15
        txtCounter(0) = txtCounter0
        txtCounter(1) = txtCounter1
        txtCounter(2) = txtCounter2
        txtCounter(3) = txtCounter3
        txtCounter(4) = txtCounter4
        txtCounter(5) = txtCounter5
        txtCounter(6) = txtCounter6
        txtCounter(7) = txtCounter7
        txtCounter(8) = txtCounter8
        txtCounter(9) = txtCounter9
        txtCounter(10) = txtCounter10
        txtCounter(11) = txtCounter11
        txtCounter(12) = txtCounter12
        txtCounter(13) = txtCounter13
        txtCounter(14) = txtCounter14
        txtCounter(15) = txtCounter15


        lblTimer(0) = lblTimer0
        lblTimer(1) = lblTimer1
        lblTimer(2) = lblTimer2
        lblTimer(3) = lblTimer3
        lblTimer(4) = lblTimer4
        lblTimer(5) = lblTimer5
        lblTimer(6) = lblTimer6
        lblTimer(7) = lblTimer7
        lblTimer(8) = lblTimer8
        lblTimer(9) = lblTimer9
        lblTimer(10) = lblTimer10
        lblTimer(11) = lblTimer11
        lblTimer(12) = lblTimer12
        lblTimer(13) = lblTimer13
        lblTimer(14) = lblTimer14
        lblTimer(15) = lblTimer15
        txtTimer(0) = txtTimer0
        txtTimer(1) = txtTimer1
        txtTimer(2) = txtTimer2
        txtTimer(3) = txtTimer3
        txtTimer(4) = txtTimer4
        txtTimer(5) = txtTimer5
        txtTimer(6) = txtTimer6
        txtTimer(7) = txtTimer7
        txtTimer(8) = txtTimer8
        txtTimer(9) = txtTimer9
        txtTimer(10) = txtTimer10
        txtTimer(11) = txtTimer11
        txtTimer(12) = txtTimer12
        txtTimer(13) = txtTimer13
        txtTimer(14) = txtTimer14
        txtTimer(15) = txtTimer15

        ' The first three columns take 63 + 43 + 43 = 149 pixels, and Description gets the grid
        ' width minus 152. For example, a 400-pixel grid gives it 248, leaving a 3-pixel margin.
        ' Every column is made not sortable, so row order stays as filled.
        With GridMapping
            .ColumnCount = 4
            .Columns(0).Width = 63
            .Columns(0).HeaderText = "Location"
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).Width = 43
            .Columns(1).HeaderText = "Type"
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).Width = 43
            .Columns(2).HeaderText = "Value"
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).Width = .Width - 152
            .Columns(3).HeaderText = "Description"
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        End With

        ' Captions come from LoadLangString by numeric key. Update and Restore buttons share the
        ' global strings g_strCmdUpdate and g_strCmdRestore.
        lblStation.Text = LoadLangString("1000")
        lblBaudRate.Text = LoadLangString("1003")
        lblParity.Text = LoadLangString("1004")
        lblDataBit.Text = LoadLangString("1005")
        lblStopBit.Text = LoadLangString("1006")
        lblProtocol.Text = LoadLangString("1007")
        lblFirmware.Text = LoadLangString("1008")
        lblCSFlag.Text = LoadLangString("1010")
        lblCSEnable.Text = LoadLangString("1011")
        cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

        TabMapping.Text = LoadLangString("1050")
        TabCFS.Text = LoadLangString("1051")
        TabPODO.Text = LoadLangString("1052")
        TabRemarks.Text = LoadLangString("1505")
        TabVerification.Text = LoadLangString("1506")
        lblTimeoutCFS.Text = LoadLangString("1014")
        cmdRestoreCFS.Text = g_strCmdRestore
        cmdUpdateCFS.Text = g_strCmdUpdate
        cmdRestorePODO.Text = g_strCmdRestore
        cmdUpdatePODO.Text = g_strCmdUpdate
        lblDesc.Text = LoadLangString("0212") & " :"
        cmdRestoreRemarks.Text = g_strCmdRestore
        cmdUpdateRemarks.Text = g_strCmdUpdate
        PasswordLabel.Text = LoadLangString("0063") & " :"
        cmdRestorePassword.Text = g_strCmdRestore
        cmdUpdatePassword.Text = g_strCmdUpdate
        Tab2.Text = LoadLangString("1510")
        Tab3.Text = LoadLangString("1511")
        Tab4.Text = LoadLangString("1512")
        Tab5.Text = LoadLangString("1513")
        Tab6.Text = LoadLangString("1520")
        cmdRestoreCounter.Text = g_strCmdRestore
        cmdUpdateCounter.Text = g_strCmdUpdate
        cmdRestoreTimer.Text = g_strCmdRestore
        cmdUpdateTimer.Text = g_strCmdUpdate
        lblStopControl.Text = LoadLangString("1521")
        cmdRestoreControl.Text = g_strCmdRestore
        cmdUpdateControl.Text = g_strCmdUpdate
        ' Group captions are padded with a space on each side, matching how grpARModules is
        ' captioned at the end of Load.
        grpDO.Text = " " & LoadLangString("1020") & " "
        lblHexDO.Text = LoadLangString("1030")
        grpDI.Text = " " & LoadLangString("1021") & " "
        lblHexDI.Text = LoadLangString("1031")
        lblRFSettings.Text = LoadLangString("1522")
        ToolTip1.SetToolTip(cmdRFSettings, LoadLangString("1522"))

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
        lblFirmware.Font = g_fFontA9
        txtVer.Font = g_fFontA9
        lblCSFlag.Font = g_fFontA9
        txtCSFlag.Font = g_fFontA9
        lblCSEnable.Font = g_fFontA9
        txtCSEnable.Font = g_fFontA9
        cmdUpdateModuleCommParameter.Font = g_fFontA9

        ''''''''''''' Set Control Font '''''''''''''''
        SSTabModule.Font = g_fFontA825

        '----- Mapping Table -----
        TabMapping.Font = g_fFontA9
        ' One row per DI channel plus one per DO channel; for example, 8 DI and 4 DO give 12 rows.
        ' The font is set cell by cell because rows exist only after RowCount is assigned.
        GridMapping.RowCount = m_iDI + m_iDO
        With GridMapping
            For iRow = 0 To .RowCount - 1
                For iCol = 0 To .ColumnCount - 1
                    .Rows(iRow).Cells(iCol).Style.Font = g_fFontA9
                Next
            Next
        End With
        ''''''''''''''''''''''''''''''''''''''''''''''

        '----- CSF & PODO -----
        TabCFS.Font = g_fFontA8
        ' The CFS, PODO and DO button arrays each get the small font through their own UBound
        ' loop.
        For iCnt = 0 To UBound(cmdCommFailSafe)
            cmdCommFailSafe(iCnt).Font = g_fFontA625
        Next
        lblTimeoutCFS.Font = g_fFontA9
        txtTimeoutCFS.Font = g_fFontA9
        lblsec.Font = g_fFontA9
        cmdRestoreCFS.Font = g_fFontA9
        cmdUpdateCFS.Font = g_fFontA9

        TabPODO.Font = g_fFontA8
        For iCnt = 0 To UBound(cmdPowerOnDO)
            cmdPowerOnDO(iCnt).Font = g_fFontA625
        Next
        cmdRestorePODO.Font = g_fFontA9
        cmdUpdatePODO.Font = g_fFontA9
        '------------------

        lblDesc.Font = g_fFontA9
        txtRemarks.Font = g_fFontA825
        cmdRestoreRemarks.Font = g_fFontA9
        cmdUpdateRemarks.Font = g_fFontA9
        PasswordLabel.Font = g_fFontA9
        txtPassword.Font = g_fFontA825
        cmdRestorePassword.Font = g_fFontA9
        cmdUpdatePassword.Font = g_fFontA9

        '----- DO & DI-----
        grpDO.Font = g_fFontA9
        lblHexDO.Font = g_fFontA9
        txtDO.Font = g_fFontA9
        For iCnt = 0 To UBound(cmdDO)
            cmdDO(iCnt).Font = g_fFontA625
        Next

        grpDI.Font = g_fFontA9
        lblHexDI.Font = g_fFontA9
        txtDI.Font = g_fFontA9
        lblDI0.Font = g_fFontA675
        lblDI1.Font = g_fFontA675
        lblDI2.Font = g_fFontA675
        lblDI3.Font = g_fFontA675
        lblDI4.Font = g_fFontA675
        lblDI5.Font = g_fFontA675
        lblDI6.Font = g_fFontA675
        lblDI7.Font = g_fFontA675
        '-----------------

        '----- Counter -----
        SSTab.Font = g_fFontA825
        Tab1.Font = g_fFontA8
        Tab2.Font = g_fFontA8
        Tab3.Font = g_fFontA8
        Tab4.Font = g_fFontA8
        Tab5.Font = g_fFontA8
        Tab6.Font = g_fFontA8

        btnSMFlag.Font = g_fFontA8
        For iCnt = 0 To UBound(BitButtons)
            BitButtons(iCnt).Font = g_fFontA675
        Next
        ' This single loop walks txtC's bounds but indexes eight arrays. lblC, lblT, txtT,
        ' lblCounter, txtCounter, lblTimer and txtTimer must therefore have at least as many
        ' entries as txtC.
        For iCnt = 0 To UBound(txtC)
            lblC(iCnt).Font = g_fFontA825
            txtC(iCnt).Font = g_fFontA825
            lblT(iCnt).Font = g_fFontA825
            txtT(iCnt).Font = g_fFontA825

            lblCounter(iCnt).Font = g_fFontA825
            txtCounter(iCnt).Font = g_fFontA825
            lblTimer(iCnt).Font = g_fFontA825
            txtTimer(iCnt).Font = g_fFontA825
        Next

        cmdRestoreCounter.Font = g_fFontA9
        cmdUpdateCounter.Font = g_fFontA9
        cmdRestoreTimer.Font = g_fFontA9
        cmdUpdateTimer.Font = g_fFontA9
        lblStopControl.Font = g_fFontA9
        cboStopControl.Font = g_fFontA825
        cmdRestoreControl.Font = g_fFontA9
        cmdUpdateControl.Font = g_fFontA9
        lblRFSettings.Font = g_fFontA9
        '------------------
        ''''''''''''''''''''''''''''''''''''''''''''''''

ReloadFromGoTo:
        '----- Disable Update Functions -----
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sValue = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iDotPos = InStr(g_SelectedNode.Text, ")")
            sValue = Mid(g_SelectedNode.Text, iDotPos + 1, Len(g_SelectedNode.Text) - iDotPos)
            g_flgUpdate = False
        End If

        ' Level 1 is a starred node, level 2 an unstarred node with no password, and level 3 an
        ' unstarred node with a password set.
        If g_flgUpdate = True Then
            m_iLevel = 1
        ElseIf g_flgUpdate = False Then
            If m_isPwdSet = False Then
                m_iLevel = 2
            ElseIf m_isPwdSet = True Then
                m_iLevel = 3
            End If
        End If
        '------------------------------------

        g_flgQueryDIDO = True

        ' The mapping tab is hidden in both modes. The verification tab is inserted at position 4
        ' only in update mode and hidden otherwise.
        If g_flgUpdate = True Then
            Call HideTabPage(SSTabModule, TabMapping)
            Call ShowTabPage(SSTabModule, TabVerification, 4)
        Else
            Call HideTabPage(SSTabModule, TabMapping)
            Call HideTabPage(SSTabModule, TabVerification)
        End If

        ' Tracing the three levels gives True for level 1 (g_flgUpdate is True), False for level
        ' 2, and True for level 3. Editing is therefore blocked only on an unstarred node without
        ' a password.
        If m_iLevel = 1 OrElse m_iLevel = 2 Then
            flgEnabledDisabled = g_flgUpdate
        ElseIf m_iLevel = 3 Then
            flgEnabledDisabled = True
        End If

        txtTimeoutCFS.Enabled = flgEnabledDisabled

        cmdRestoreCFS.Enabled = flgEnabledDisabled
        cmdRestorePODO.Enabled = flgEnabledDisabled
        cmdUpdateCFS.Enabled = flgEnabledDisabled
        cmdUpdatePODO.Enabled = flgEnabledDisabled

        txtRemarks.Enabled = flgEnabledDisabled
        cmdRestoreRemarks.Enabled = flgEnabledDisabled
        cmdUpdateRemarks.Enabled = flgEnabledDisabled

        cmdRestoreCounter.Enabled = flgEnabledDisabled
        cmdUpdateCounter.Enabled = flgEnabledDisabled
        cmdRestoreTimer.Enabled = flgEnabledDisabled
        cmdUpdateTimer.Enabled = flgEnabledDisabled

        ' ReadOnly is the inverse of the enable flag, so the counter and timer value boxes stay
        ' visible but cannot be typed into when editing is blocked.
        For iCnt = 0 To UBound(txtC)
            txtC(iCnt).ReadOnly = Not flgEnabledDisabled
            txtT(iCnt).ReadOnly = Not flgEnabledDisabled
        Next

        ' Unlike the other edit controls, RF settings follow g_flgUpdate alone, so a password does
        ' not unlock them.
        cmdRFSettings.Enabled = g_flgUpdate

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        ' This must be cleared before any reads, because the Modbus queries below run while this
        ' screen is open.
        g_flgStopQuerying = False   ' If any setup setting screen is closed, it is required to set g_flgStopQuerying = False
        ' The outcome is judged from g_strErrMessage after the call. The baud rate in effect is
        ' saved in g_iPreBaudRate for later comparison.
        Call ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate
        ' "OK" switches the status bar to Polling with the first image from Image16. Any other
        ' message clears the DI/DO display as disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        ElseIf g_strErrMessage <> "OK" OrElse g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ClearDIDOForTimeout("Disconnected")
        End If

        ' Each settings section is read in turn with False passed in, after the connection check
        ' above has set g_strErrMessage.
        Call ReadCFS(False)
        Call ReadPODO(False)
        Call ReadCounter(False)
        Call ReadTimer(False)
        Call ReadRemarks(False)
        Call ReadPassword(False)
        Call ReadStopControl(False)

        ' Counter values come from holding registers 119 to 134, one register per query, with the
        ' index as the offset. The reply is parsed as hex through Val("&H" & ...), so a reply of
        ' "00FF" shows 255. sResult is not reset between passes: when the link is not OK or the
        ' protocol is neither RTU nor ASCII, no query runs and the box repeats the previous
        ' reading.
        Dim sResult As String = ""
        For iCnt = 0 To 15
            If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
                sResult = Modbus03H_RTU(g_iStation, 119 + iCnt, 1, False)
            ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
                sResult = Modbus03H_ASCII(g_iStation, 119 + iCnt, 1, False)
            End If
            txtCounter(iCnt).Text = Val("&H" & sResult)
        Next
        ' Timer values use registers 139 to 154 in the same way. sResult carries over from the
        ' counter loop, so with no query the first timer box shows the last counter reply.
        For iCnt = 0 To 15
            If g_sProtocol = "RTU" AndAlso g_strErrMessage = "OK" Then
                sResult = Modbus03H_RTU(g_iStation, 139 + iCnt, 1, False)
            ElseIf g_sProtocol = "ASCII" AndAlso g_strErrMessage = "OK" Then
                sResult = Modbus03H_ASCII(g_iStation, 139 + iCnt, 1, False)
            End If
            txtTimer(iCnt).Text = Val("&H" & sResult)
        Next

        ' m_iASCII is given 100, and TimerSearch is enabled only after every initial read above
        ' has finished.
        m_iASCII = 100
        TimerSearch.Enabled = True
        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' Releases the drawing lock taken at the start, then restores cursors and marks the tree
        ' as no longer busy.
        Call LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Set last so the Resize handler ignores resize events raised while controls are still
        ' being laid out.
        m_flgLoaded = True
    End Sub

    ''' <summary>
    ''' Fits picModule to the form with 8 pixels spare and docks VScrollBar1 3 pixels inside its
    ''' right edge. For example, a 600x500 form gives a 592x492 panel, and a 17-pixel-wide bar gets
    ''' Left 572 and Height 489.
    ''' </summary>
    Private Sub frm1060N_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        '----- Designed for Mapping Table Tab -----
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
        '------------------------------------------
    End Sub

    ''' <summary>
    ''' Each block's Top is its saved unscrolled position minus the scroll value. Because Load added
    ''' the then-current value back when saving, the saved Tops are positions at scroll 0. For
    ''' example, iTop2 of 120 at value 50 puts SSTabModule at Top 70.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        SSTab.Top = iTop5 - VScrollBar1.Value
    End Sub

End Class
