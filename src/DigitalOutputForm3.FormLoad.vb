' Sets up the digital output module form and keeps its panels laid out while it is resized or
' scrolled. The load handler first decides from the selected tree node's text whether the module
' is the "1080" kind, which hides the tab control. It does the one-time setup of button arrays,
' grid, captions and fonts only on a first load, not a reload. It then picks update mode from the
' node text, fills the status bar, reads the communication parameters, and reads the fail-safe and
' power-on settings for modules that are not the "1080" kind. The resize handler waits for
' m_flgLoaded, which the load handler sets last, and the scroll handler moves panels from the tops
' captured at load.
#If Not PipePac Then

Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class DigitalOutputForm3
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Build-variant switches: a DO8 two-channel HID build and a 1017/1018 build. This build is
    ''' neither, so the 1068/1069/1080 rules below apply.
    ''' </summary>
    Private Const modCheckDO82ChannelHID As Boolean = False
    Private Const modCheck1017_1018 As Boolean = False

	
	''' <summary>
	''' Runs on every load, including reloads, so only the block under g_flgReloadFrom is skipped on
	''' a reload; everything after it re-reads the selected node and the module each time.
	''' </summary>
	Public Sub frm1068_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim N As Integer, str1 As String
        Dim N1 As Integer, N2 As Integer

        ' Window updates of the MDI parent are locked here and released with LockWindowUpdate(0)
        ' near the end, so the many caption and font changes are not redrawn one by one.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' The design-time tops are taken (the scroll value added back, as a reload may find the
        ' panels scrolled), because the scroll handler positions the three panels as offsets from them.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DigitalOutputGroup.Top + VScrollBar1.Value

        ' With both build switches False, only the final branch runs: a node text containing
        ' "1080", for example "(2)1080", sets _is1080Module and hides the tab control.
        If modCheckDO82ChannelHID Then
            _is1080Module = False
            Me.SSTabModule.Visible = True
        Else
            If modCheck1017_1018 Then
                If InStr(g_SelectedNode.Text, "DO8-HID") > 0 Then
                    _is1080Module = True
                    Me.SSTabModule.Visible = False
                Else
                    _is1080Module = False
                    Me.SSTabModule.Visible = True
                End If
            Else
                If InStr(g_SelectedNode.Text, "1080") > 0 Then
                    _is1080Module = True
                    Me.SSTabModule.Visible = False
                Else
                    _is1080Module = False
                    Me.SSTabModule.Visible = True
                End If
            End If
        End If

        ' Control arrays, grid columns, captions and fonts are set up on the first load only.
        If Not g_flgReloadFrom Then
            Me.MdiParent = frmMainMDI

            picModule.Location = New Point(3, 5)
            ' Both channel counts come from the module info entry chosen by the global module and
            ' info indices, and they size the mapping grid further down.
            _diChannelCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _doCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' The eight buttons of each set are put into arrays so the font loops below can reach
            ' them by index.
            cmdDO(0) = Me.cmdDO0 : cmdDO(1) = Me.cmdDO1 : cmdDO(2) = Me.cmdDO2 : cmdDO(3) = Me.cmdDO3
            cmdDO(4) = Me.cmdDO4 : cmdDO(5) = Me.cmdDO5 : cmdDO(6) = Me.cmdDO6 : cmdDO(7) = Me.cmdDO7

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

            'Tab Mapping
            With Me.GridMapping
                .ColumnCount = 4
                .Columns(0).Width = 63 : .Columns(0).HeaderText = "Location"
                .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(1).Width = 43 : .Columns(1).HeaderText = "Type"
                .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(2).Width = 43 : .Columns(2).HeaderText = "Value"
                .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                ' The first three columns take 63 + 43 + 43 = 149 pixels, so a 400-pixel grid
                ' leaves 400 - 152 = 248 for Description and a 3-pixel margin.
                .Columns(3).Width = .Width - 152 : .Columns(3).HeaderText = "Description"
                .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            End With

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
            cmdRestoreCFS.Text = g_strCmdRestore : cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore : cmdUpdatePODO.Text = g_strCmdUpdate

            DigitalOutputGroup.Text = " " & LoadLangString("1020") & " " : lblHexDO.Text = LoadLangString("1030")

            grpARModules.Font = g_fFontA9
            lblStation.Font = g_fFontA9 : lblHex.Font = g_fFontA9 : txtHex.Font = g_fFontA9
            lblDec.Font = g_fFontA9 : txtDec.Font = g_fFontA9
            lblBaudRate.Font = g_fFontA9 : cboBaudRate.Font = g_fFontA9
            lblParity.Font = g_fFontA9 : cboParity.Font = g_fFontA9
            lblDataBit.Font = g_fFontA9 : txtDataBit.Font = g_fFontA9
            lblStopBit.Font = g_fFontA9 : cboStopBits.Font = g_fFontA9
            lblProtocol.Font = g_fFontA9 : cboProtocol.Font = g_fFontA9
            lblFirmware.Font = g_fFontA9 : txtVer.Font = g_fFontA9
            lblCSFlag.Font = g_fFontA9 : txtCSFlag.Font = g_fFontA9
            lblCSEnable.Font = g_fFontA9 : txtCSEnable.Font = g_fFontA9
            cmdUpdateModuleCommParameter.Font = g_fFontA9

            SSTabModule.Font = g_fFontA825
            TabMapping.Font = g_fFontA9

            ' One row for each input and output channel, so 8 inputs and 8 outputs give 16 rows,
            ' each cell then getting the same font.
            Me.GridMapping.RowCount = _diChannelCount + _doCount
            With Me.GridMapping
                For N1 = 0 To .RowCount - 1
                    For N2 = 0 To .ColumnCount - 1
                        .Rows(N1).Cells(N2).Style.Font = g_fFontA9
                    Next
                Next
            End With

            'TabCFS
            TabCFS.Font = g_fFontA8
            For N = 0 To UBound(cmdCommFailSafe)
                cmdCommFailSafe(N).Font = g_fFontA625
            Next

            lblTimeoutCFS.Font = g_fFontA9
            txtTimeoutCFS.Font = g_fFontA9
            lblsec.Font = g_fFontA9
            cmdRestoreCFS.Font = g_fFontA9
            cmdUpdateCFS.Font = g_fFontA9

            TabPODO.Font = g_fFontA8
            For N = 0 To UBound(cmdPowerOnDO)
                cmdPowerOnDO(N).Font = g_fFontA625
            Next

            cmdRestorePODO.Font = g_fFontA9
            cmdUpdatePODO.Font = g_fFontA9

            DigitalOutputGroup.Font = g_fFontA9 : lblHexDO.Font = g_fFontA9 : txtDO.Font = g_fFontA9
            For N = 0 To UBound(cmdDO)
                cmdDO(N).Font = g_fFontA625
            Next
        End If

        ' A "*" as the second character marks update mode and the name starts at character 4, so
        ' "(*)ABC" gives "ABC". Otherwise the name follows the first ")", so "(3)ABC" gives N = 3
        ' and "ABC". With no ")", N is 0 and the whole text is kept.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            str1 = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            N = InStr(g_SelectedNode.Text, ")")
            str1 = Mid(g_SelectedNode.Text, N + 1, Len(g_SelectedNode.Text) - N)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True
        ' In update mode the Mapping tab is removed; otherwise it is put back as the first tab.
        If g_flgUpdate Then
            HideTabPage(SSTabModule, TabMapping)
        Else
            ShowTabPage(SSTabModule, TabMapping, 0)
        End If

        ' The timeout box and the Restore and Update buttons on both the fail-safe and power-on
        ' tabs can be used only in update mode.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

        ' Querying is re-enabled before the read, and g_strErrMessage is tested after it to decide
        ' between polling and disconnected.
        g_flgStopQuerying = False
        ReadModuleCommParameters(g_SelectedNode.Text)
        ' The baud rate in effect after the read is remembered as the previous rate.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        Else
            ' This branch is reached only when the message is not "OK", so the inner test always
            ' passes and the display is cleared with the Disconnected state.
            If Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
                ClearDIDOForTimeout("Disconnected")
            End If
        End If

        ' The fail-safe and power-on settings are read only when the tab control that shows them
        ' is visible.
        If Not _is1080Module Then ReadCFS(False)
        If Not _is1080Module Then ReadPODO(False)

        TimerSearch.Enabled = True
        ' The caption is overridden only in the two-channel HID build, not in this one.
        If modCheckDO82ChannelHID Then g_sCaption = "3008R"
        grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' m_flgLoaded is set last so the resize handler does nothing while the load is still
        ' laying out controls.
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub

    ''' <summary>
    ''' The module panel fills the form less 8 pixels, and the scroll bar sits against its right
    ''' edge, 3 pixels in, spanning its height.
    ''' </summary>
    Private Sub frm1068_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    ''' <summary>
    ''' Each panel sits at its load-time top less the scroll value, so a top of 200 with the bar at
    ''' 50 puts the panel at 150.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        DigitalOutputGroup.Top = iTop3 - VScrollBar1.Value
    End Sub
End Class

#End If
