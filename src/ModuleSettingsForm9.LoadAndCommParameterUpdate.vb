' Loads and manages a Modbus module's settings page. On load it caches panel positions, picks the
' transport (TCP/UDP or serial RTU/ASCII), and on the first load only wires up control arrays, the
' analog-input grid and captions. It then reads the serial number, the communication, fail-safe,
' power-on and WiFi parameters, and starts the search timer. A vertical scroll bar moves five
' group panels by subtracting its value from the tops cached at load, and the mouse wheel drives
' that bar. The update button writes communication registers 299 to 304 in order, checks each
' echoed value, and sends any failure to ErrHandle or DisconnectedHandle, which release the
' m_flgExitUpdate guard.
Imports Microsoft.Office.Interop

Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every Load event, including reloads while g_flgReloadFrom is set. Only the
    ''' first-load branch builds the control arrays, the grid styling and the captions; everything
    ''' after that branch runs each time. m_flgLoaded is set last, so the Resize handler ignores
    ''' resizes that happen during loading.
    ''' </summary>
    Private Sub frm1260_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iIndex As Integer
        Dim strNum1 As String, strNum2 As String, strNum3 As String, strNum4 As String, strNum5 As String
        Dim strNum6 As String, strMsg As String, strM As String
        Dim iCount As Integer
        Dim iRowIndex As Integer, iColIndex As Integer
        Dim vRow As DataGridViewRow

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Freezes redraw of the MDI parent until the call with 0 near the end of this method, so
        ' the many control changes below appear at once.
        LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' These tops are the base positions the scroll handler subtracts from. A reload keeps
        ' the bar where it was, so its value is added back.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = grpAI.Top + VScrollBar1.Value
        g_iDisconnectedCount = 0

        ' Addressing comes from the module table entry selected by g_iModuleIndex and
        ' g_iModInfoIndex. _useTcp is True only when Ethernet is connected and the client type is
        ' TCP or UDP; otherwise the serial Modbus functions are used here and in the update
        ' handler.
        If g_isEthernetConnected Then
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
        ' On a reload the empty branch leaves the control arrays, grid setup and captions from the
        ' first load in place.
        If g_flgReloadFrom Then

        Else
            MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)
            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            m_iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
            ' Maps designer controls into indexed arrays so other code can reach a channel by
            ' number; the IP, mask and gateway arrays start at index 1, not 0.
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
            picDI(0) = picDI0
            picDI(1) = picDI1
            picDI(2) = picDI2
            picDI(3) = picDI3
            picDI(4) = picDI4
            picDI(5) = picDI5
            picDI(6) = picDI6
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
            ' Four rows, one per analog input. Columns 9, 11, 13 and 15 are shrunk to their
            ' minimum width and hidden.
            With GridAI
                .RowCount = 4
                .Columns(9).Width = .Columns(9).MinimumWidth
                .Columns(9).Visible = False
                .Columns(11).Width = .Columns(11).MinimumWidth
                .Columns(11).Visible = False
                .Columns(13).Width = .Columns(13).MinimumWidth
                .Columns(13).Visible = False
                .Columns(15).Width = .Columns(15).MinimumWidth
                .Columns(15).Visible = False

                For iRowIndex = 0 To .RowCount - 1
                    For iColIndex = 0 To .ColumnCount - 1
                        ' Styling follows column position mod 4: positions 0 and 1 get the first
                        ' background colour and 2 and 3 the second, giving two-column bands. Even
                        ' positions are right-aligned and odd positions are blue. For example,
                        ' column 6 gives 6 mod 4 = 2, so it gets the second colour and right
                        ' alignment.
                        If iColIndex Mod 4 = 0 Then
                            .Rows(iRowIndex).Cells(iColIndex).Style.BackColor = m_GridCellBgColor
                            .Rows(iRowIndex).Cells(iColIndex).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColIndex Mod 4 = 1 Then
                            .Rows(iRowIndex).Cells(iColIndex).Style.BackColor = m_GridCellBgColor
                            .Rows(iRowIndex).Cells(iColIndex).Style.ForeColor = Color.Blue
                        ElseIf iColIndex Mod 4 = 2 Then
                            .Rows(iRowIndex).Cells(iColIndex).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRowIndex).Cells(iColIndex).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iColIndex Mod 4 = 3 Then
                            .Rows(iRowIndex).Cells(iColIndex).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRowIndex).Cells(iColIndex).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next
                ' Unit text goes in odd columns: volts in columns 1, 3 and 5, percent in column 7.
                .Rows(0).Cells(1).Value = "V"
                .Rows(1).Cells(1).Value = "V"
                .Rows(2).Cells(1).Value = "V"
                .Rows(3).Cells(1).Value = "V"
                .Rows(0).Cells(3).Value = "V"
                .Rows(1).Cells(3).Value = "V"
                .Rows(2).Cells(3).Value = "V"
                .Rows(3).Cells(3).Value = "V"
                .Rows(0).Cells(5).Value = "V"
                .Rows(1).Cells(5).Value = "V"
                .Rows(2).Cells(5).Value = "V"
                .Rows(3).Cells(5).Value = "V"
                .Rows(0).Cells(7).Value = "%"
                .Rows(1).Cells(7).Value = "%"
                .Rows(2).Cells(7).Value = "%"
                .Rows(3).Cells(7).Value = "%"

                iCount = 0
                ' Numbers the row headers AI0 to AI3. The IsNewRow check skips the placeholder row
                ' so it gets no label and does not advance the count.
                For Each vRow In .Rows
                    If vRow.IsNewRow Then

                    Else
                        vRow.HeaderCell.Value = "AI" & CStr(iCount)
                        vRow.HeaderCell.Style.Font = g_fFontC8
                        iCount = iCount + 1
                    End If
                Next
            End With

            ' Captions come from language-table keys. The shared command strings keep the Update
            ' and Restore buttons consistent across forms.
            Label4.Text = LoadLangString("1000")
            Label3.Text = LoadLangString("1003")
            Label22.Text = LoadLangString("1004")
            Label63.Text = LoadLangString("1005")
            Label24.Text = LoadLangString("1006")
            Label23.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") & " :"
            Label25.Text = LoadLangString("1008")
            cmdUpdateModuleCommParameter.Text = g_strCmdUpdate

            TabSettings.Text = LoadLangString("0070")
            grpCFS.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "
            Label18.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            grpDO.Text = " " & LoadLangString("1020") & " "
            grpDI.Text = " " & LoadLangString("1021") & " "
            grpAI.Text = " " & LoadLangString("1023") & " "
            lblGrpAI.Text = " " & LoadLangString("1023") & " "
            TabWiFi.Text = " " & LoadLangString("0511")
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate

        End If

        ' The tree node text decides whether editing is allowed. With "*" as the second character,
        ' the name starts at character 4: "(*)ABC" gives Mid(text, 4, 4) = "ABC". Otherwise the
        ' name follows the first ")": "(3)ABC" gives InStr = 3 and Mid(text, 4, 3) = "ABC".
        ' g_flgUpdate then gates the edit controls here and the WiFi controls below.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            strMsg = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iIndex = InStr(g_SelectedNode.Text, ")")
            strMsg = Mid(g_SelectedNode.Text, iIndex + 1, Len(g_SelectedNode.Text) - iIndex)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        ' Status bar shows either the Ethernet connection type and server IP, or the serial
        ' protocol, baud rate and line settings.
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If

        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        g_flgStopQuerying = False

        ' The serial number is six holding registers read with function 03 from address 214,
        ' returned as 24 hex characters (4 per register). Over TCP a reply shorter than 24
        ' characters is retried once. When g_sGartatiaKey equals that literal, a fixed
        ' 24-character reply replaces the device read. A serial protocol other than RTU or ASCII
        ' leaves strM empty.
        strM = ""
        If (g_sGartatiaKey = "GartatiaKey") Then
            strM = "000100020003000400050006"
        ElseIf (_useTcp) Then
            strM = Modbus03H_TCP(g_iStation, 214, 6, False)
            If Len(strM) < 24 Then strM = Modbus03H_TCP(g_iStation, 214, 6, False)
        Else
            If g_sProtocol = "RTU" Then
                strM = Modbus03H_RTU(g_iStation, 214, 6, False)
            ElseIf g_sProtocol = "ASCII" Then
                strM = Modbus03H_ASCII(g_iStation, 214, 6, False)
            End If
        End If
        If strM = "" Then
            lblSerialNumber.Text = strM
        Else
            ' Splits the reply into six 4-character groups joined by dashes; the fixed reply above
            ' becomes "0001-0002-0003-0004-0005-0006".
            strNum1 = Mid(strM, 1, 4)
            strNum2 = Mid(strM, 5, 4)
            strNum3 = Mid(strM, 9, 4)
            strNum4 = Mid(strM, 13, 4)
            strNum5 = Mid(strM, 17, 4)
            strNum6 = Mid(strM, 21, 4)
            lblSerialNumber.Text = strNum1 & "-" & strNum2 & "-" & strNum3 & "-" & strNum4 & "-" & strNum5 & "-" & strNum6
        End If

        ' ReadModuleCommParameters leaves its outcome in g_strErrMessage. g_iPreBaudRate records
        ' the baud rate as read, before the user can change anything.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If
        ' Fail-safe, power-on DO and WiFi settings are read after the communication parameters.
        ' SetLayout below uses the cboMode text as it stands after these reads.
        ReadCFS(False)
        ReadPODO(False)
        ReadWiFi(False)
        m_flgBypassScanIP = False
        cboMode.Enabled = g_flgUpdate
        chkEncryption.Enabled = g_flgUpdate
        txtSSID.Enabled = g_flgUpdate
        cboChannel.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        cboPower.Enabled = g_flgUpdate
        cboProtocolWiFi.Enabled = g_flgUpdate
        cmdRestoreWiFi.Enabled = g_flgUpdate
        cmdUpdateWiFi.Enabled = g_flgUpdate

        SetLayout(cboMode.Text)

        ' Polling starts only after all reads are done and the enable states are set.
        TimerSearch.Enabled = True
        grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0&)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        m_flgLoaded = True
    End Sub

    ''' <summary>
    ''' Fits picModule inside the form with an 8-pixel margin and pins the scroll bar to its right
    ''' edge, full height less 3 pixels.
    ''' </summary>
    Private Sub frm1260_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8

        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    ''' <summary>
    ''' A positive delta scrolls up by SmallChange, stopping at Minimum. A downward step stops at
    ''' the fixed value 141, while the guard tests Maximum. Example: Value 135 with SmallChange 10
    ''' gives 145, which is above 141, so Value becomes 141.
    ''' </summary>
    Private Sub frm1260_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            If VScrollBar1.Value > VScrollBar1.Minimum Then
                If VScrollBar1.Value - VScrollBar1.SmallChange < VScrollBar1.Minimum Then
                    VScrollBar1.Value = VScrollBar1.Minimum
                Else
                    VScrollBar1.Value = VScrollBar1.Value - VScrollBar1.SmallChange
                End If
            End If
        Else
            If VScrollBar1.Value < VScrollBar1.Maximum Then
                If VScrollBar1.Value + VScrollBar1.SmallChange > 141 Then
                    VScrollBar1.Value = 141
                Else
                    VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.SmallChange
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each panel sits at its cached top minus the bar value. For example, iTop3 = 300 with Value
    ''' 40 puts grpDO.Top at 260.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        grpAI.Top = iTop5 - VScrollBar1.Value
    End Sub

    ''' <summary>
    ''' Writes the communication parameters to the module one register at a time. Both pre-checks
    ''' must pass first. Under On Error Resume Next, errors do not throw and are detected through
    ''' Err.Number. m_flgExitUpdate blocks re-entry while writes run; every exit after it is set
    ''' clears it again, through the serial-error branch, ErrHandle, DisconnectedHandle or the
    ''' success path.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim strHex As String
        Dim chkM As String
        Dim wrData As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub
        On Error Resume Next
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True

        ' On serial links both buffers are flushed first. A failure there is reported as a
        ' disconnected COM port and ends the update.
        If (g_isEthernetConnected = False) Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            Else

            End If
        End If


        wrData = ""
        Me.Cursor = Cursors.WaitCursor
        wrData = txtDec.Text
        ' Converts the decimal text to four hex digits, e.g. "26" gives Hex "1A", then "0001A",
        ' then "001A". Non-numeric text raises an error, caught by the Err.Number check, and goes
        ' to ErrHandle. The write to register 299 with station 0 must echo exactly this string.
        strHex = Microsoft.VisualBasic.Right("000" & Hex(wrData), 4)
        If Err.Number <> 0 Then
            Err.Clear()
            ErrHandle()
            Exit Sub
        End If
        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 299, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 299, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        Else
            If chkM = strHex Then

            Else
                ErrHandle()
                Exit Sub
            End If
        End If

        ' Shows the last two hex digits of the echo after a "*", e.g. "*1A".
        txtHex.Text = "*" & Microsoft.VisualBasic.Right(chkM, 2)

        ' A fixed 50 ms gap comes before the next register write; the same gap follows each later
        ' write.
        Threading.Thread.Sleep(50)

        ' Register 300 takes the protocol code: Modbus-RTU 0, Modbus-ASCII 1, anything else 2. The
        ' echo must match the written string exactly.
        If cboProtocol.Text = "Modbus-RTU" Then
            wrData = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            wrData = "0001"
        Else
            wrData = "0002"
        End If
        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 300, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 300, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf Not chkM = wrData Then
            ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)

        ' Register 301 takes the baud rate as a list-position code from 0000 to 0015. The echo is
        ' parsed as hex and compared with the code parsed as decimal: 9600 writes "0003", and an
        ' echo of "0003" gives 3 = 3. If the text matches no entry, wrData still holds the
        ' protocol code from the previous step. An empty echo also fails.
        If cboBaudRate.Text = "1200" Then
            wrData = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            wrData = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            wrData = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            wrData = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            wrData = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            wrData = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            wrData = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            wrData = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            wrData = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            wrData = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            wrData = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            wrData = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            wrData = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            wrData = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            wrData = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            wrData = "0015"
        End If
        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 301, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 301, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf chkM = "" Or Not Val("&H" & chkM) = Val(wrData) Then
            ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)

        ' Register 302 takes parity: None 0, Odd 1, Even 2. Unmatched text leaves the previous
        ' step's value in wrData.
        If cboParity.Text = "None" Then
            wrData = "0000"
        ElseIf cboParity.Text = "Odd" Then
            wrData = "0001"
        ElseIf cboParity.Text = "Even" Then
            wrData = "0002"
        End If
        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 302, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 302, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf Not chkM = wrData Then
            ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)

        ' Register 303 takes stop bits: 1 gives 0000, 2 gives 0001.
        If cboStopBits.Text = "1" Then
            wrData = "0000"
        ElseIf cboStopBits.Text = "2" Then
            wrData = "0001"
        End If

        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 303, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 303, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf Not chkM = wrData Then
            ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)

        ' Register 304 takes the timeout text as entered. The echo is parsed as hex and compared
        ' with that text.
        wrData = txtTimeout.Text
        If _useTcp = True Then
            chkM = Modbus06H_TCP(0, 304, wrData, False)
        Else
            chkM = Modbus06H_RTU(0, 304, wrData, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        ElseIf Not Val("&H" & chkM) = wrData Then
            ErrHandle()
            Exit Sub
        End If

        ' Reached only when all six writes were verified. Cursor and guard are reset before the
        ' success message.
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Every failed write or check is reported as a timeout. It clears the DI/DO display, shows the
    ''' message through SettingForTimeout, and releases the cursor and the re-entry guard. Registers
    ''' written earlier in the sequence stay changed.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Used when the COM port is reported disconnected. It removes the selected module's nodes from
    ''' the tree, shows the error message padded with six spaces, and releases the re-entry guard.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DRADETO")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
End Class
