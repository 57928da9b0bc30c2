' Sets up a module settings form, keeps its panels scrolling with a vertical scroll bar, and fits
' the scroll area to the window. On a first load the Load handler parents the form to the main MDI
' window, fills the control arrays, and sets captions from language strings and fonts. On a reload
' it skips that setup and runs only the shared tail. The tail reads the selected tree node to
' decide whether settings can be edited, fills the status bar, queries the module and starts the
' search timer. Load also fills the iTop fields and m_flgLoaded, which the scroll and resize
' handlers rely on.
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    Private Sub frm3084_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The wait cursors set here, on the form and on the tree, are put back to default at the
        ' very end of this method.
        Cursor = Cursors.WaitCursor
        'prevent user click other tree node
        frmTree.Cursor = Cursors.WaitCursor

        ' Stops the main MDI window from redrawing during setup. The matching LockWindowUpdate(0)
        ' near the end releases it, so every path added through this method must still reach that
        ' call.
        Call LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' Each iTop stores a panel's top in unscrolled coordinates by adding back the current
        ' scroll offset. For example, Top 40 with scroll value 10 stores 50, and scrolling to 30
        ' later places the panel at 20.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = DOGroup.Top + VScrollBar1.Value
        iTop4 = DIGroup.Top + VScrollBar1.Value
        iTop5 = cmdMoreInfo.Top + VScrollBar1.Value
        iTop6 = grpStepMotor.Top + VScrollBar1.Value
        iTop7 = grpDCMotor.Top + VScrollBar1.Value

        ' A reload jumps past the parenting, control arrays, captions and fonts. Those were set by
        ' the first load and remain on the form.
        If g_flgReloadFrom = True Then
            GoTo SetConnectionType
        End If
        MyBase.MdiParent = frmMainMDI
        picModule.Location = New System.Drawing.Point(3, 5)

        'setup DI/DO
        DiIndex = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
        ' The DI and DO channel indexes come from the module info entry chosen by g_iModuleIndex
        ' and g_iModInfoIndex.
        DoIndex = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

        ' Collecting the designer controls into arrays lets the font loops below index them. Each
        ' loop runs to UBound, so every slot up to the array's bound must be filled here.
        cmdDO(0) = cmdDO0
        cmdDO(1) = cmdDO1

        cmdCommFailSafe(0) = cmdCommFailSafe0
        cmdCommFailSafe(1) = cmdCommFailSafe1

        cmdPowerOnDO(0) = cmdPowerOnDO0
        cmdPowerOnDO(1) = cmdPowerOnDO1

        picDI(0) = DIPicture0
        picDI(1) = DIPicture1
        picDI(2) = DIPicture2
        picDI(3) = DIPicture3

        cmdMotor(0) = cmdMotor0
        cmdMotor(1) = cmdMotor1
        cmdMotor(2) = cmdMotor2
        cmdMotor(3) = cmdMotor3
        cmdMotor(4) = cmdMotor4
        cmdMotor(5) = cmdMotor5
        cmdMotor(6) = cmdMotor6
        cmdMotor(7) = cmdMotor7

        'display control captions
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

        TabCFS.Text = LoadLangString("1051")
        TabPODO.Text = LoadLangString("1052")

        lblTimeoutCFS.Text = LoadLangString("1014")

        cmdRestoreCFS.Text = g_strCmdRestore
        cmdUpdateCFS.Text = g_strCmdUpdate

        cmdRestorePODO.Text = g_strCmdRestore
        cmdUpdatePODO.Text = g_strCmdUpdate

        TabType.Text = LoadLangString("1060")
        optSelection1.Text = LoadLangString("1061")
        optSelection2.Text = LoadLangString("1062")
        optSelection3.Text = LoadLangString("1063")

        cmdRestoreChannel.Text = g_strCmdRestore
        cmdUpdateChannel.Text = g_strCmdUpdate

        DOGroup.Text = " " & LoadLangString("1020") & " "
        DIGroup.Text = " " & LoadLangString("1021") & " "

        grpStepMotor.Text = " " & LoadLangString("1065") & " "
        grpDCMotor.Text = " " & LoadLangString("1066") & " "

        ToolTip1.SetToolTip(cmdMoreInfo, LoadLangString("0510"))

        'display fonts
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

        '**********TabCFS
        TabCFS.Font = g_fFontA8
        ' The communication fail-safe buttons get the smaller font, while the tab and its other
        ' controls get larger fonts.
        For i = 0 To UBound(cmdCommFailSafe)
            cmdCommFailSafe(i).Font = g_fFontA625
        Next i

        lblTimeoutCFS.Font = g_fFontA9
        txtTimeoutCFS.Font = g_fFontA9
        lblsec.Font = g_fFontA9

        cmdRestoreCFS.Font = g_fFontA9
        cmdUpdateCFS.Font = g_fFontA9
        '**********TabCFS

        '**********TabPOS/DO
        TabPODO.Font = g_fFontA8
        For i = 0 To UBound(cmdPowerOnDO)
            cmdPowerOnDO(i).Font = g_fFontA625
        Next i

        cmdRestorePODO.Font = g_fFontA9
        cmdUpdatePODO.Font = g_fFontA9
        '**********TabPOS/DO

        '**********TabType

        TabType.Font = g_fFontA8

        optSelection1.Font = g_fFontA9
        optSelection2.Font = g_fFontA9
        optSelection3.Font = g_fFontA9

        cmdRestoreChannel.Font = g_fFontA9
        cmdUpdateChannel.Font = g_fFontA9

        DOGroup.Font = g_fFontA9
        lblHexDO.Font = g_fFontA9
        txtDO.Font = g_fFontA9

        For i = 0 To UBound(cmdDO)
            cmdDO(i).Font = g_fFontA625
        Next i

        lbl017.Font = g_fFontA75
        lbl018.Font = g_fFontA75

        DIGroup.Font = g_fFontA9
        lblHexDI.Font = g_fFontA9
        txtDI.Font = g_fFontA9

        DILabel0.Font = g_fFontA675
        DILabel1.Font = g_fFontA675
        DILabel2.Font = g_fFontA675
        DILabel3.Font = g_fFontA675

        lbl001.Font = g_fFontA75
        lbl002.Font = g_fFontA75
        lbl003.Font = g_fFontA75
        lbl004.Font = g_fFontA75

        '****************************

        grpStepMotor.Font = g_fFontA9
        cmdMotor0.Font = g_fFontA625
        cmdMotor1.Font = g_fFontA625
        cmdMotor2.Font = g_fFontA625
        cmdMotor3.Font = g_fFontA625
        StepMotorLabel1.Font = g_fFontA75
        StepMotorLabel2.Font = g_fFontA75
        StepMotorLabel3.Font = g_fFontA75
        StepMotorLabel4.Font = g_fFontA75

        grpDCMotor.Font = g_fFontA9
        cmdMotor4.Font = g_fFontA625
        cmdMotor5.Font = g_fFontA625
        cmdMotor6.Font = g_fFontA625
        cmdMotor7.Font = g_fFontA625

        DCMotorLabel1.Font = g_fFontA75
        DCMotorLabel2.Font = g_fFontA75
        DCMotorLabel3.Font = g_fFontA75
        DCMotorLabel4.Font = g_fFontA75

        'set select node connection type
SetConnectionType:
        Dim sCaption As String
        ' When the node text has "*" as its second character, the caption starts at the fourth
        ' character and editing is enabled. For example, "a*-Dev" gives Mid(text, 4, 3) = "Dev".
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' Otherwise the caption is everything after the first ")", and editing stays off. For
            ' example, "(3)Dev" gives iFirstFound 3 and caption "Dev". With no ")", InStr returns
            ' 0 and the whole text is kept.
            Dim iFirstFound As Integer
            iFirstFound = InStr(g_SelectedNode.Text, ")")
            sCaption = Mid(g_SelectedNode.Text, iFirstFound + 1, Len(g_SelectedNode.Text) - iFirstFound)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        ' Every update, restore, timeout and type-selection control follows g_flgUpdate, so an
        ' unmarked node shows its settings read-only.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdRestoreChannel.Enabled = g_flgUpdate

        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        cmdUpdateChannel.Enabled = g_flgUpdate

        optSelection1.Enabled = g_flgUpdate
        optSelection2.Enabled = g_flgUpdate
        optSelection3.Enabled = g_flgUpdate

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        ' The status bar shows the protocol, the station, and the baud rate with the other
        ' settings from the globals, as they stand before the module is read.
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        g_flgStopQuerying = False                   'there are some communication initial after power on runing ReadModuleCommParameters
        Call ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate        'Save first query baudrate and updated with new set
        ' Only the message "OK" sets the status to Polling with the first image. Any other message
        ' reaches ClearDIDOForTimeout.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            'do nothing
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If

        ' The fail-safe, power-on DO, channel and motor readers run whatever the connection result
        ' was above.
        Call ReadCFS(False)
        Call ReadPODO(False)
        Call ReadChannel(False)
        Call SetStepDCMotor()

        ' The search timer starts only after all initial reads are done.
        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "
        ' A handle of 0 releases the redraw lock taken at the start.
        Call LockWindowUpdate(0)
        Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' The loaded flag is set last, so Resize does nothing until load has finished and the
        ' controls are in place.
        m_flgLoaded = True

    End Sub

    Private Sub frm3084_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If m_flgLoaded = False Then Exit Sub

        ' The picture box fills the form less 8 pixels. The scroll bar sits 3 pixels inside its
        ' right edge and spans its height less 3. For example, a width of 600 gives 592, and a
        ' 17-pixel bar gets Left 572.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Each panel's top is its unscrolled top minus the scroll value, so all panels move
        ' together by the same offset.
        grpARModules.Top = (iTop1 - VScrollBar1.Value)
        SSTabModule.Top = (iTop2 - VScrollBar1.Value)
        DOGroup.Top = (iTop3 - VScrollBar1.Value)
        DIGroup.Top = (iTop4 - VScrollBar1.Value)
        cmdMoreInfo.Top = (iTop5 - VScrollBar1.Value)
        grpStepMotor.Top = (iTop6 - VScrollBar1.Value)
        grpDCMotor.Top = (iTop7 - VScrollBar1.Value)
    End Sub

End Class
