' Drives a form for one analog/digital I/O module that is selected in the tree and reached over a
' serial port. On load it sets up the form, reads the module's serial number and communication
' settings, reads the CFS and PODO values, and then starts TimerSearch polling. The update button
' writes station, protocol, baud rate, parity and stop bits to holding registers 299 to 303 in
' that order, and it checks each reply before moving to the next write. m_flgExitUpdate blocks a
' second update while one is running. ErrHandle and DisconnectedHandle are the shared exits that
' reset that flag and the cursor.
Partial Public Class AnalogIoForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on first show and also when the form is reloaded for another tree node. When
    ''' g_flgReloadFrom is set, the one-time setup is skipped and execution jumps straight to the
    ''' per-node refresh at LabSkipReloadFrom2.
    ''' </summary>
    Private Sub frm1010_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Screen updates of the MDI parent stay frozen until LockWindowUpdate(0) near the end of
        ' this method; every path through the method reaches that call.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Stores each panel's unscrolled top so VScrollBar1_ValueChanged can shift the panels. For
        ' example, a Top of 100 read while the scroll value is 20 is saved as 120.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = AnalogOutputGroup.Top + VScrollBar1.Value
        iTop6 = AnalogInputGroup.Top + VScrollBar1.Value

        If g_flgReloadFrom = True Then
            GoTo LabSkipReloadFrom2
        End If

        Me.MdiParent = frmMainMDI

        picModule.Location = New System.Drawing.Point(3, 5)

        ' Channel counts come from the module info entry picked by g_iModuleIndex and
        ' g_iModInfoIndex. The DI and DO counts later set how many rows the mapping grid has.
        _diCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
        _doCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
        m_iAI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAICh
        m_iAO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iAOCh

        ' Collects the designer controls into arrays so later code can loop over them by channel
        ' index.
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
        _diPictures(0) = DigitalInputPicture0
        _diPictures(1) = DigitalInputPicture1
        _diPictures(2) = DigitalInputPicture2
        _diPictures(3) = DigitalInputPicture3
        _diPictures(4) = DigitalInputPicture4
        _diPictures(5) = DigitalInputPicture5
        _diPictures(6) = DigitalInputPicture6
        _diPictures(7) = DigitalInputPicture7

        With Me.GridMapping
            'Define no of Columns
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

            ' The Description column takes whatever grid width is left after the three fixed-width
            ' columns.
            .Columns(3).Width = .Width - 152
            .Columns(3).HeaderText = "Description"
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

        cmdRestoreCFS.Text = g_strCmdRestore
        cmdUpdateCFS.Text = g_strCmdUpdate

        cmdRestorePODO.Text = g_strCmdRestore
        cmdUpdatePODO.Text = g_strCmdUpdate


        ToolTip1.SetToolTip(cmdAnaloInfo, g_strToopTipMoreInfo)

        grpDO.Text = " " & LoadLangString("1020") & " "
        lblHexDO.Text = LoadLangString("1030")

        grpDI.Text = " " & LoadLangString("1021") & " "
        lblHexDI.Text = LoadLangString("1031")

        AnalogOutputGroup.Text = " " & LoadLangString("1022") & " "

        AnalogInputGroup.Text = " " & LoadLangString("1023") & " "


        ' All fonts come from shared global Font objects, so the captions set above and these
        ' fonts appear the same on every module form.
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
        SerialNumberCaption.Font = g_fFontA9
        lblSerialNumber.Font = g_fFontA9
        cmdUpdateModuleCommParameter.Font = g_fFontA9

        SSTabModule.Font = g_fFontA825
        TabMapping.Font = g_fFontA9
        'Mapping
        GridMapping.RowCount = _diCount + _doCount
        With GridMapping
            ' Fonts are set cell by cell, so this loop must run after RowCount is set; it gives
            ' one row per DI and DO channel.
            For z = 0 To .RowCount - 1
                For zz = 0 To .ColumnCount - 1
                    .Rows(z).Cells(zz).Style.Font = g_fFontA9
                Next
            Next
        End With

        TabCFS.Font = g_fFontA8
        For z = 0 To UBound(cmdCommFailSafe)
            cmdCommFailSafe(z).Font = g_fFontA625
        Next
        AnalogOutputLabel0Cfs.Font = g_fFontA8
        txtAQ0CFS.Font = g_fFontA9
        AnalogOutputLabel1Cfs.Font = g_fFontA8
        txtAQ1CFS.Font = g_fFontA9
        lblTimeoutCFS.Font = g_fFontA9
        txtTimeoutCFS.Font = g_fFontA9
        lblsec.Font = g_fFontA9
        cmdRestoreCFS.Font = g_fFontA9
        cmdUpdateCFS.Font = g_fFontA9


        TabPODO.Font = g_fFontA8
        'Power-on DO
        For z = 0 To UBound(cmdPowerOnDO)
            cmdPowerOnDO(z).Font = g_fFontA625
        Next
        AnalogOutputLabel0Poao.Font = g_fFontA8
        txtAQ0POAO.Font = g_fFontA9
        AnalogOutputLabel1Poao.Font = g_fFontA8
        txtAQ1POAO.Font = g_fFontA9
        cmdRestorePODO.Font = g_fFontA9
        cmdUpdatePODO.Font = g_fFontA9

        grpDO.Font = g_fFontA9
        lblHexDO.Font = g_fFontA9
        txtDO.Font = g_fFontA9
        For z = 0 To UBound(cmdDO)
            cmdDO(z).Font = g_fFontA625
        Next

        grpDI.Font = g_fFontA9
        lblHexDI.Font = g_fFontA9
        txtDI.Font = g_fFontA9

        DigitalInputLabel0.Font = g_fFontA675
        DigitalInputLabel1.Font = g_fFontA675
        DigitalInputLabel2.Font = g_fFontA675
        DigitalInputLabel3.Font = g_fFontA675
        DigitalInputLabel4.Font = g_fFontA675
        DigitalInputLabel5.Font = g_fFontA675
        DigitalInputLabel6.Font = g_fFontA675
        DigitalInputLabel7.Font = g_fFontA675

        AnalogOutputGroup.Font = g_fFontA9
        AnalogOutputLabel0.Font = g_fFontA8
        txtAQ0.Font = g_fFontA9
        AnalogOutputButton0.Font = g_fFontA9
        AnalogOutputLabel1.Font = g_fFontA8
        txtAQ1.Font = g_fFontA9
        AnalogOutputButton1.Font = g_fFontA9

        AnalogInputGroup.Font = g_fFontA9
        AnalogInputLabel0.Font = g_fFontC8
        AnalogInputLabel1.Font = g_fFontC8
        AnalogInputLabel2.Font = g_fFontC8
        AnalogInputLabel3.Font = g_fFontC8
        AnalogInputLabel4.Font = g_fFontC8
        AnalogInputLabel5.Font = g_fFontC8
        AnalogInputLabel6.Font = g_fFontC8
        AnalogInputLabel7.Font = g_fFontC8

        txtAI0.Font = g_fFontA9
        txtAI1.Font = g_fFontA9
        txtAI2.Font = g_fFontA9
        txtAI3.Font = g_fFontA9
        txtAI4.Font = g_fFontA9
        txtAI5.Font = g_fFontA9
        txtAI6.Font = g_fFontA9
        txtAI7.Font = g_fFontA9


' From here on the code runs on every load, including reloads. It refreshes the state that depends
' on the selected node.
LabSkipReloadFrom2:

        Dim sTempChar As Integer
        Dim sTempNote As String
        Dim strTempSerialNumber As String

        ' A "*" as the second character of the node text sets g_flgUpdate True. Any other node
        ' text is split after its first ")" and sets g_flgUpdate False.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sTempNote = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            sTempChar = InStr(g_SelectedNode.Text, ")")
            sTempNote = Mid(g_SelectedNode.Text, sTempChar + 1, Len(g_SelectedNode.Text) - sTempChar)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        ' With g_flgUpdate set, the mapping tab is hidden and the CFS/PODO edit controls below are
        ' enabled. Without it, the mapping tab is shown at index 0 and those controls are
        ' disabled.
        If g_flgUpdate = True Then
            HideTabPage(Me.SSTabModule, TabMapping)
        Else
            ShowTabPage(Me.SSTabModule, TabMapping, 0)
        End If

        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        txtAQ0CFS.Enabled = g_flgUpdate
        txtAQ1CFS.Enabled = g_flgUpdate
        txtAQ0POAO.Enabled = g_flgUpdate
        txtAQ1POAO.Enabled = g_flgUpdate

        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation
        frmMainMDI.Status3.Text = g_strSettings & " " & CStr(g_iBaudRate) & "," & g_sSettings


        g_flgStopQuerying = False
        strTempSerialNumber = ""

        ' When the key matches the literal, a fixed 24-character string is used instead of a read,
        ' which shows as 0001-0002-0003-0004-0005-0006.
        If g_sGartatiaKey = "GartatiaKey" Then
            strTempSerialNumber = "000100020003000400050006"
        ElseIf g_sProtocol = "RTU" Then
            ' Reads 6 holding registers starting at 216 with function 03h; the reply is expected
            ' as 4 hex characters per register.
            strTempSerialNumber = Modbus03H_RTU(g_iStation, 216, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            strTempSerialNumber = Modbus03H_ASCII(g_iStation, 216, 6, False)
        End If

        ' An empty reply, such as from a protocol that is neither RTU nor ASCII, leaves the serial
        ' number label blank.
        If strTempSerialNumber = "" Then
            lblSerialNumber.Text = strTempSerialNumber
        Else
            Dim sTempSN1 As String
            Dim sTempSN2 As String
            Dim sTempSN3 As String
            Dim sTempSN4 As String
            Dim sTempSN5 As String
            Dim sTempSN6 As String

            sTempSN1 = Mid(strTempSerialNumber, 1, 4) 'Register 216 of Decimal Address
            sTempSN2 = Mid(strTempSerialNumber, 5, 4)
            sTempSN3 = Mid(strTempSerialNumber, 9, 4)
            sTempSN4 = Mid(strTempSerialNumber, 13, 4)
            sTempSN5 = Mid(strTempSerialNumber, 17, 4)
            sTempSN6 = Mid(strTempSerialNumber, 21, 4) 'Register 221 of Decimal Address

            lblSerialNumber.Text = sTempSN1 & "-" & sTempSN2 & "-" & sTempSN3 & "-" & sTempSN4 & "-" & sTempSN5 & "-" & sTempSN6
        End If


        ' Loads the communication parameters into the combos and text boxes. Its outcome is
        ' reported through g_strErrMessage, which is tested just below.
        ReadModuleCommParameters(g_SelectedNode.Text)
        ' Records the current baud rate as the previous one before any update can change
        ' g_iBaudRate.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images.Item(0)
        ElseIf Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            ClearDIDOForTimeout("Disconnected")
        End If

        ' CFS and PODO are read with False after the comm check, so they use whatever state
        ' ReadModuleCommParameters left behind.
        ReadCFS(False)

        ReadPODO(False)


        ' Polling starts only after the one-off reads, so the timer cannot interleave its traffic
        ' with them.
        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "


        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False

        ' Set last so that Resize events raised during loading are ignored.
        m_flgLoaded = True
    End Sub

    Private Sub frm1010_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Until loading has finished, picModule may not yet be positioned, so resizing is skipped.
        If m_flgLoaded = False Then Exit Sub

        ' Keeps the panel 8 pixels smaller than the form in each direction, with the scrollbar
        ' pinned 3 pixels inside its right edge.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub

    ''' <summary>
    ''' Moves each panel up by the scroll amount from its saved top. For example, iTop1 = 120 with a
    ''' scroll value of 40 places grpARModules at 80.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        AnalogOutputGroup.Top = iTop5 - VScrollBar1.Value
        AnalogInputGroup.Top = iTop6 - VScrollBar1.Value

    End Sub

    ''' <summary>
    ''' Writes the five settings one register at a time. Each write is followed by a 10 ms pause and
    ''' a disconnect check, and the reply must match the value sent. The first mismatch jumps to
    ''' LabErrHandle, so the remaining registers are not written.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click

        Dim sTempOut As String
        Dim sTempHex As String

        Dim strTemp As String

        ' With the literal key no module is attached, so nothing is sent.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        ' If the pre-handle check on TimerSearch returns False, the click is dropped before any
        ' port access.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' From here on, runtime errors do not stop the method; they are checked only through
        ' Err.Number after the buffer discards.
        On Error Resume Next

        ' Acts as a re-entry guard: a click while an update is in progress is ignored. Every exit
        ' after the flag is set clears it again.
        If m_flgExitUpdate = True Then
            Exit Sub
        End If


        m_flgExitUpdate = True

        ' Discarding both buffers keeps stale polling bytes out of the replies compared below; a
        ' failure here is taken to mean the port has gone.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            m_flgExitUpdate = False
            Exit Sub
        End If

        sTempOut = ""
        Me.Cursor = Cursors.WaitCursor

        sTempOut = txtDec.Text
        ' The expected echo is the decimal station converted to 4-digit hex. For example, "18"
        ' gives Hex "12", then "00012", and keeps the last four characters "0012".
        strTemp = Strings.Right("000" & Hex(sTempOut), 4)
        sTempOut = Modbus06H_RTU(0, 299, sTempOut, False)
        Threading.Thread.Sleep(10)
        ' DisconnectedHandle removes the module's tree nodes and exits without showing the
        ' update-result dialog.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If


        If sTempOut <> strTemp Then
            GoTo LabErrHandle
        End If


        ' Shows the new station as two hex digits marked with "*". For example, a reply of "0012"
        ' shows as "*12".
        txtHex.Text = "*" & Strings.Right(sTempOut, 2)


        ' Any protocol text other than the two RTU/ASCII entries is written as code 0002.
        Select Case cboProtocol.Text
            Case "Modbus-RTU"
                sTempHex = "0000"
            Case "Modbus-ASCII"
                sTempHex = "0001"
            Case Else 'Modbus-TCP
                sTempHex = "0002"
        End Select

        sTempOut = Modbus06H_RTU(0, 300, sTempHex, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If


        If sTempOut <> sTempHex Then
            GoTo LabErrHandle
        End If


        ' Baud codes are 4-character strings; text that is not listed falls to code 0015.
        Select Case cboBaudRate.Text
            Case "1200"
                sTempHex = "0000"
            Case "2400"
                sTempHex = "0001"
            Case "4800"
                sTempHex = "0002"
            Case "9600"
                sTempHex = "0003"
            Case "14400" 'baud 14400
                sTempHex = "0004"
            Case "19200"
                sTempHex = "0005"
            Case "28800"
                sTempHex = "0006"
            Case "38400"
                sTempHex = "0007"
            Case "57600" 'baud 57600
                sTempHex = "0008"
            Case "115200"
                sTempHex = "0009"
            Case "230400"
                sTempHex = "0010"
            Case "460800"
                sTempHex = "0011"
            Case "921600"
                sTempHex = "0012"
            Case "1843200"
                sTempHex = "0013"
            Case "3686400"
                sTempHex = "0014"
            Case Else '(4.5 Mbps) = 4500000
                sTempHex = "0015"
        End Select

        sTempOut = Modbus06H_RTU(0, 301, sTempHex, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        ' The reply is parsed as hex and the sent code as decimal. For example, "0005" gives 5 on
        ' both sides and passes, while an empty reply always fails.
        If sTempOut = "" Or Val("&H" & sTempOut) <> Val(sTempHex) Then
            ' Before failing, the previous baud rate is reset to the current one.
            g_iPreBaudRate = g_iBaudRate
            GoTo LabErrHandle
        End If


        ' There is no Case Else here, so parity text that is not listed leaves sTempHex holding
        ' the baud code from the step before. The stop-bit select below behaves the same way.
        Select Case cboParity.Text
            Case "None"
                sTempHex = "0000"
            Case "Odd"
                sTempHex = "0001"
            Case "Even"
                sTempHex = "0002"
        End Select
        sTempOut = Modbus06H_RTU(0, 302, sTempHex, False) 'Parity code  302,Parity (0 = none, 1 = odd, 2 = even)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sTempOut <> sTempHex Then
            GoTo LabErrHandle
        End If

        Select Case cboStopBits.Text
            Case "1"
                sTempHex = "0000"
            Case "2"
                sTempHex = "0001"
        End Select
        sTempOut = Modbus06H_RTU(0, 303, sTempHex, False)
        Threading.Thread.Sleep(10)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If

        If sTempOut <> sTempHex Then
            GoTo LabErrHandle
        End If

        ' This line is reached only when all five echoes matched.
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)

        Exit Sub
' Reached by GoTo from any echo mismatch; all such failures are reported as a timeout.
LabErrHandle:
        ErrHandle()
    End Sub

    ''' <summary>
    ''' Shared failure path for a wrong or missing echo. It puts the timeout text in
    ''' g_strErrMessage, clears the DI/DO display, reports through SettingForTimeout with
    ''' TimerSearch, and releases the update guard.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)

        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Shared path for a lost COM port. It drops the selected module's nodes from the tree, shows
    ''' the disconnect message already held in g_strErrMessage, and releases the update guard.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default

        ' Six spaces are appended to the message text before it is shown.
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

End Class
