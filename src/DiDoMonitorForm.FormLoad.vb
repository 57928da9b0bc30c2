' Load handler for a form that monitors and configures a module's digital inputs and outputs. The
' one-time setup runs only when g_flgReloadFrom is False. It attaches the form to the MDI parent,
' reads the channel counts of the selected module and collects the numbered designer controls into
' indexable arrays. It also builds the mapping grid and applies localized text and fonts. Every
' load then parses the selected tree node, switches between update and view mode, and reads the
' communication, CFS and PODO settings. Finally it starts the search timer, with screen redraw
' locked the whole time.
Option Explicit On

Partial Public Class DiDoMonitorForm
    Inherits System.Windows.Forms.Form

    Public Sub frm1055_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursor shows on this form and the tree until the matching reset at the end of
        ' the method.
        Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor


        ' Freezes repainting of the main MDI window while controls are rearranged; the
        ' LockWindowUpdate(0) call near the end releases it.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Each group's top is stored in unscrolled coordinates by adding the current scroll
        ' offset; a Top of 10 with a scroll value of 30 stores 40.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value

        ' On a reload the whole setup branch is skipped, and only the mode, status and reading
        ' steps below run again.
        If g_flgReloadFrom Then

        Else

            MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            ' The input and output channel counts come from the module info entry chosen by the
            ' two global indexes, and they set the number of grid rows further down.
            _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _digitalOutputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' Gathering the eight buttons into an array lets the UBound loops below style them by
            ' index; the array must already hold slots 0 to 7.
            cmdDO(0) = cmdDO0
            cmdDO(1) = cmdDO1
            cmdDO(2) = cmdDO2
            cmdDO(3) = cmdDO3
            cmdDO(4) = cmdDO4
            cmdDO(5) = cmdDO5
            cmdDO(6) = cmdDO6
            cmdDO(7) = cmdDO7

            cmdCommFailSafe(0) = cmdCommFailSafe0
            cmdCommFailSafe(1) = cmdCommFailSafe1
            cmdCommFailSafe(2) = cmdCommFailSafe2
            cmdCommFailSafe(3) = cmdCommFailSafe3
            cmdCommFailSafe(4) = cmdCommFailSafe4
            cmdCommFailSafe(5) = cmdCommFailSafe5
            cmdCommFailSafe(6) = cmdCommFailSafe6
            cmdCommFailSafe(7) = cmdCommFailSafe7

            cmdPowerOnDO(0) = cmdPowerOnDO0
            cmdPowerOnDO(1) = cmdPowerOnDO1
            cmdPowerOnDO(2) = cmdPowerOnDO2
            cmdPowerOnDO(3) = cmdPowerOnDO3
            cmdPowerOnDO(4) = cmdPowerOnDO4
            cmdPowerOnDO(5) = cmdPowerOnDO5
            cmdPowerOnDO(6) = cmdPowerOnDO6
            cmdPowerOnDO(7) = cmdPowerOnDO7

            DiPictures(0) = picDI0
            DiPictures(1) = picDI1
            DiPictures(2) = picDI2
            DiPictures(3) = picDI3
            DiPictures(4) = picDI4
            DiPictures(5) = picDI5
            DiPictures(6) = picDI6
            DiPictures(7) = picDI7

            ' There are four fixed, unsortable columns, and the description column takes the rest
            ' of the grid width; a grid 400 wide gives it 400 - 152 = 248.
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

            ''''''''''''''''UI-adjust'''''''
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
            lblTimeoutCFS.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            grpDO.Text = " " & LoadLangString("1020") & " "
            lblHexDO.Text = LoadLangString("1030")
            grpDI.Text = " " & LoadLangString("1021") & " "
            lblHexDI.Text = LoadLangString("1031")

            ''''''''''''''''Font-adjust'''''''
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
            SSTabModule.Font = g_fFontA825
            TabMapping.Font = g_fFontA9

            Dim row, coln As Integer
            ' Each input and output channel gets one row, so 8 inputs and 8 outputs give 16 rows;
            ' with no channels the styling loop does not run.
            GridMapping.RowCount = _diCount + _digitalOutputCount
            With GridMapping
                For row = 0 To .RowCount - 1
                    For coln = 0 To .ColumnCount - 1
                        .Rows.Item(row).Cells(coln).Style.Font = g_fFontA9
                    Next
                Next
            End With

            TabCFS.Font = g_fFontA8
            For row = 0 To UBound(cmdCommFailSafe)
                cmdCommFailSafe(row).Font = g_fFontA625
            Next
            lblTimeoutCFS.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9

            TabPODO.Font = g_fFontA8
            For row = 0 To UBound(cmdPowerOnDO)
                cmdPowerOnDO(row).Font = g_fFontA625
            Next
            cmdRestorePODO.Font = g_fFontA9
            cmdUpdatePODO.Font = g_fFontA9
            grpDO.Font = g_fFontA9
            lblHexDO.Font = g_fFontA9
            txtDO.Font = g_fFontA9
            For row = 0 To UBound(cmdDO)
                cmdDO(row).Font = g_fFontA625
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

        End If

        Dim sModel As String
        Dim intPos As Integer

        ' When the second character of the node text is "*", the model is everything from the
        ' fourth character on, and update mode is switched on.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sModel = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' Without the "*", the model is taken from the text after the first ")"; if there is
            ' no ")", InStr returns 0 and the whole text is taken.
            intPos = InStr(g_SelectedNode.Text, ")")
            sModel = Mid(g_SelectedNode.Text, intPos + 1, Len(g_SelectedNode.Text) - intPos)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        ' In update mode the mapping tab is hidden; otherwise it is shown again as the first tab.
        If g_flgUpdate Then
            HideTabPage(SSTabModule, TabMapping)
        Else
            ShowTabPage(SSTabModule, TabMapping, 0)
        End If

        ' The CFS and PODO editing controls are only usable in update mode.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        g_flgStopQuerying = False
        ' ReadModuleCommParameters reports its result through g_strErrMessage, which the branch
        ' below checks. The baud rate it leaves is saved as the previous rate.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate
        ' With an "OK" result the status panel shows polling with the first image. Any other
        ' message makes the inner And False, so the ElseIf is True and the display is cleared as
        ' disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf Not (g_strErrMessage = "OK" And g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            ClearDIDOForTimeout("Disconnected")
        End If

        ReadCFS(False)
        ReadPODO(False)

        ' The search timer starts only after the communication, CFS and PODO values have been
        ' read.
        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "

        ' Passing 0 releases the redraw lock taken at the start, so the MDI window repaints once
        ' with all changes.
        Call LockWindowUpdate(0)
        Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default


        ' The tree is marked as no longer processing, and the form is flagged as loaded once setup
        ' is complete.
        g_isTreeProcessing = False
        m_flgLoaded = True

    End Sub

End Class
