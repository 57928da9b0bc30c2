' Loads and refreshes a module settings form and writes the module's serial communication
' parameters back to the device over Modbus. The Load handler builds the control arrays, styles
' the AI grid and localizes captions only on a first load. It then parses the selected tree node
' to decide whether editing is allowed and reads the device ID, the comm parameters and the CFS,
' PODO and WiFi settings before starting TimerSearch. The wheel and scroll-bar handlers shift four
' group boxes using tops saved at load. The update button writes registers 299 to 304 in order and
' stops at the first disconnect or mismatched reply.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.String
Imports System.Math
Imports System.Text
Imports System.Convert
Imports System.Threading
Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form


    Private Sub frm1269_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iClass As Integer
        Dim sTemp As String
        Dim sCommand As String
        Dim sDeviceID0, sDeviceID1, sDeviceID2, sDeviceID3, sDeviceID4, sDeviceID5 As String
        Dim rowX As DataGridViewRow
        Dim iAI As Integer
        Dim ptiPx As Point
        Dim iRows, iCols As Integer


        ' Both cursors stay busy and the main MDI window's painting is frozen until
        ' LockWindowUpdate(0&) near the end of this handler, so the controls are filled without
        ' visible flicker.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        LockWindowUpdate(CLng(frmMainMDI.Handle))
        ' These are the load-time tops of the scrolled groups. VScrollBar1_ValueChanged places
        ' each group at its saved top minus the scroll value, so a reload with the bar moved
        ' adds its value back.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = AiGroupBox.Top + VScrollBar1.Value
        ' Clears the disconnect counter on each load, so earlier failures do not carry over to
        ' this module.
        g_iDisconnectedCount = 0
        ' Over Ethernet, the IP and the Tx/Rx ports come from the module entry picked by
        ' g_iModuleIndex and g_iModInfoIndex. _useTcp selects the Modbus*_TCP helpers for both the
        ' TCP and UDP client types. Any other client type, and any serial link, falls through to
        ' the RTU/ASCII helpers.
        If g_isEthernetConnected Then
            'check if TCP or UDP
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

        ' The whole setup block runs only when g_flgReloadFrom is False. A reload therefore keeps
        ' the existing MDI parent, control arrays, grid styling and captions, and only re-reads
        ' device data below.
        If g_flgReloadFrom Then 'PreventFormResetError
        Else

            Me.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)

            ' _doCount comes from the module info, but each button array below is filled with
            ' exactly eight entries whatever that count is.
            _doCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh
            ' Gathers the designer buttons into arrays so other code can address a channel by
            ' index, for example cmdDO(3) for channel 3.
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

            ' The IP, mask and gateway arrays are filled from index 1 to 4, one box per field, and
            ' slot 0 is left unset.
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

            ' The grid gets four fixed rows. Columns 9, 11, 13 and 15 are shrunk to their minimum
            ' width and hidden.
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

                ' Columns are styled in groups of four by iCols Mod 4. Remainders 0 and 1 use
                ' m_GridCellBgColor, and 2 and 3 use m_GridCellBgColor2. Even columns are
                ' right-aligned and odd columns get blue text. For example, column 6 has remainder
                ' 2, so it gets the second background and right alignment.
                For iRows = 0 To .RowCount - 1
                    For iCols = 0 To .ColumnCount - 1
                        If iCols Mod 4 = 0 Then
                            .Rows(iRows).Cells(iCols).Style.BackColor = m_GridCellBgColor
                            .Rows(iRows).Cells(iCols).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCols Mod 4 = 1 Then
                            .Rows(iRows).Cells(iCols).Style.BackColor = m_GridCellBgColor
                            .Rows(iRows).Cells(iCols).Style.ForeColor = Color.Blue
                        ElseIf iCols Mod 4 = 2 Then
                            .Rows(iRows).Cells(iCols).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRows).Cells(iCols).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        ElseIf iCols Mod 4 = 3 Then
                            .Rows(iRows).Cells(iCols).Style.BackColor = m_GridCellBgColor2
                            .Rows(iRows).Cells(iCols).Style.ForeColor = Color.Blue
                        End If
                    Next
                Next iRows

                ' Columns 1, 3 and 5 hold the unit "V" and column 7 holds "%", in all four rows.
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


                iAI = 0
                ' Row headers become AI0 to AI3. The new-row placeholder is skipped, so the
                ' numbering counts data rows only.
                For Each rowX In .Rows

                    If rowX.IsNewRow Then Continue For

                    rowX.HeaderCell.Value = "AI" & iAI
                    rowX.HeaderCell.Style.Font = g_fFontC8
                    iAI += 1
                Next
            End With

            ' Captions come from LoadLangString by fixed string IDs. The Update and Restore
            ' buttons share the global g_strCmdUpdate and g_strCmdRestore texts.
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
            CfsGroupBox.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "
            Label18.Text = LoadLangString("1014")
            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate
            grpDO.Text = " " & LoadLangString("1020") & " "
            AiGroupBox.Text = " " & LoadLangString("1023") & " "
            AiGroupLabel.Text = " " & LoadLangString("1023") & " "
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate
            TabWiFi.Text = " " & LoadLangString("0511")
        End If

        ' A "*" as the second character of the node text marks an editable node. The name is then
        ' taken from character 4 on, so "(*)M1" gives "M1" and g_flgUpdate = True. Otherwise the
        ' name is the text after the first ")", so "(3)M1" also gives "M1", but with g_flgUpdate =
        ' False.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sTemp = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iClass = InStr(g_SelectedNode.Text, ")")
            sTemp = Mid(g_SelectedNode.Text, iClass + 1, Len(g_SelectedNode.Text) - iClass)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        ' Every edit and update control on the CFS, PODO and port fields follows g_flgUpdate, so a
        ' node without "*" is shown read-only.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        ' Status1 and Status3 show the network type and server IP over Ethernet, or the serial
        ' protocol and port settings otherwise.
        If g_isEthernetConnected = True Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation


        g_flgStopQuerying = False

        sCommand = ""
        ' Reads six holding registers from 214 and shows them as the serial number. When
        ' g_sGartatiaKey equals that fixed text, a fixed 24-digit string is used instead of a
        ' device query and is split the same way.
        If g_sGartatiaKey = "GartatiaKey" Then
            sCommand = "000100020003000400050006"
        Else
            If _useTcp Then
                sCommand = Modbus03H_TCP(g_iStation, 214, 6, False)
                ' Six registers give 24 hex digits. A shorter reply triggers exactly one identical
                ' retry, and whatever the retry returns is kept.
                If Len(sCommand) < 24 Then sCommand = Modbus03H_TCP(g_iStation, 214, 6, False)
            Else
                ' A serial protocol other than "RTU" or "ASCII" sends nothing and leaves sCommand
                ' empty, which blanks the serial-number label.
                If g_sProtocol = "RTU" Then
                    sCommand = Modbus03H_RTU(g_iStation, 214, 6, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sCommand = Modbus03H_ASCII(g_iStation, 214, 6, False)
                End If
            End If
        End If
        If sCommand = "" Then
            lblSerialNumber.Text = sCommand
        Else
            ' Splits the reply into six 4-digit groups, so "000100020003000400050006" is shown as
            ' "0001-0002-0003-0004-0005-0006". A short reply leaves its trailing groups empty.
            sDeviceID0 = Mid(sCommand, 1, 4)
            sDeviceID1 = Mid(sCommand, 5, 4)
            sDeviceID2 = Mid(sCommand, 9, 4)
            sDeviceID3 = Mid(sCommand, 13, 4)
            sDeviceID4 = Mid(sCommand, 17, 4)
            sDeviceID5 = Mid(sCommand, 21, 4)

            lblSerialNumber.Text = sDeviceID0 & "-" & sDeviceID1 & "-" & sDeviceID2 & "-" & sDeviceID3 & "-" & sDeviceID4 & "-" & sDeviceID5
        End If

        'modbus reg. 214~219 length = 6


        ReadModuleCommParameters(g_SelectedNode.Text)
        ' Snapshots the baud rate that is current after ReadModuleCommParameters.
        g_iPreBaudRate = g_iBaudRate
        ' Only the exact message "OK" sets the status to Polling. Any other message clears the
        ' DI/DO display as "Disconnected".
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf g_strErrMessage <> "OK" Or g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If

        ' The CFS, PODO and WiFi readers run after the comm parameters, each called with False.
        ReadCFS(False)
        ReadPODO(False)
        ReadWiFi(False)
        m_flgBypassScanIP = False 'to query ip

        ' The WiFi controls are enabled after ReadWiFi has filled them. SetLayout then arranges
        ' the tab from the mode ReadWiFi selected.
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


        ' Polling starts only after every read above has finished.
        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "

        LockWindowUpdate(0&)


        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        ' m_flgLoaded is set last, which lets the Resize handler act from now on.
        g_isTreeProcessing = False 'to Return to frmTree click node status
        m_flgLoaded = True
    End Sub
    Private Sub frm1269_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events raised before Load completes are ignored, so the layout is not computed
        ' from half-built controls.
        If m_flgLoaded = False Then Exit Sub

        ' picModule fills the form less 8 pixels. The scroll bar is pinned 3 pixels inside its
        ' right edge and spans its height less 3.
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub


    Private Sub frm1269_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' A positive Delta scrolls up by SmallChange, clamped at Minimum. For example, Value 5
        ' with SmallChange 10 and Minimum 0 becomes 0.
        If e.Delta > 0 Then
            '向上滾動
            If VScrollBar1.Value > VScrollBar1.Minimum Then
                If VScrollBar1.Value - VScrollBar1.SmallChange < VScrollBar1.Minimum Then
                    VScrollBar1.Value = VScrollBar1.Minimum
                Else
                    VScrollBar1.Value = VScrollBar1.Value - VScrollBar1.SmallChange
                End If
            End If
        Else
            '向下滾動
            If VScrollBar1.Value < VScrollBar1.Maximum Then
                ' Scrolling down is clamped at 141 rather than at Maximum. For example, Value 135
                ' with SmallChange 10 becomes 141.
                If VScrollBar1.Value + VScrollBar1.SmallChange > 141 Then
                    VScrollBar1.Value = 141
                Else
                    VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.SmallChange
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles every value change, whether from the wheel or a drag, by moving each group to its
    ''' load-time top minus the scroll value.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        AiGroupBox.Top = iTop4 - VScrollBar1.Value
    End Sub
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sCommand As String
        Dim sRecvTemp As String
        Dim sTemp As String


        ' Both pre-checks exit before the re-entry flag is set, so they leave no state to undo.
        If Not CommandButtonPreHandle(Me.TimerSearch) Then Exit Sub

        If Not isInitMode() Then Exit Sub

        ' From here on, runtime errors do not stop the method. The only Err check is right after
        ' the buffer discards.
        On Error Resume Next
        ' m_flgExitUpdate blocks a second click while a write sequence is running. Every exit
        ' below, and the success path, clears it again.
        If m_flgExitUpdate Then Exit Sub
        m_flgExitUpdate = True

        If g_isEthernetConnected = False Then
            ' On serial links, stale bytes are discarded so an old frame is not taken as the echo.
            ' A failure here is treated as a lost COM port.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        sTemp = ""
        Me.Cursor = Cursors.WaitCursor
        '---------------------------------------------------------------------
        sTemp = txtDec.Text
        ' The expected echo is txtDec in hex, padded to four digits. For example, "17" gives Hex
        ' 11, then "00011", then "0011", and the form shows "*11".
        sCommand = Strings.Right("000" & Hex(sTemp), 4)
        If _useTcp Then
            ' Writes go with function 06 to station 0 rather than g_iStation. Serial writes always
            ' use RTU framing, even when the protocol in use is ASCII.
            sRecvTemp = Modbus06H_TCP(&H0, &H12B, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, &H12B, sTemp, False)
        End If

        ' Disconnection is detected by comparing g_strErrMessage with the text the serial layer
        ' sets for a lost port.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sRecvTemp = sCommand Then
            txtHex.Text = "*" & Strings.Right(sRecvTemp, 2)
        Else
            ErrHandle()
            Exit Sub
        End If
        ' Each write is followed by a 50 ms pause before the next register is written.
        Thread.Sleep(50)
        '---------------------------------------------------------------------
        '300 Protocol  00:Modbus-RTU; 01:Modbus-ASCII; 02:DCON 
        If cboProtocol.Text = "Modbus-RTU" Then
            ' Any protocol text other than the two Modbus names, including DCON, is written as
            ' "0002".
            sTemp = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            sTemp = "0001"
        Else
            sTemp = "0002"
        End If
        If _useTcp Then
            sRecvTemp = Modbus06H_TCP(&H0, &H12C, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, &H12C, sTemp, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The echo must equal the sent code exactly, as a four-character string.
        If sRecvTemp <> sTemp Then
            ErrHandle()
            Exit Sub
        End If
        Thread.Sleep(50)
        '---------------------------------------------------------------------
        '301 Baudrate
        If cboBaudRate.Text = "1200" Then
            ' Baud codes above 9 are written as decimal digits, so 230400 gives "0010". Text that
            ' matches no entry leaves sTemp holding the protocol code from the previous step.
            sTemp = "0000"
        ElseIf cboBaudRate.Text = "2400" Then
            sTemp = "0001"
        ElseIf cboBaudRate.Text = "4800" Then
            sTemp = "0002"
        ElseIf cboBaudRate.Text = "9600" Then
            sTemp = "0003"
        ElseIf cboBaudRate.Text = "14400" Then
            sTemp = "0004"
        ElseIf cboBaudRate.Text = "19200" Then
            sTemp = "0005"
        ElseIf cboBaudRate.Text = "28800" Then
            sTemp = "0006"
        ElseIf cboBaudRate.Text = "38400" Then
            sTemp = "0007"
        ElseIf cboBaudRate.Text = "57600" Then
            sTemp = "0008"
        ElseIf cboBaudRate.Text = "115200" Then
            sTemp = "0009"
        ElseIf cboBaudRate.Text = "230400" Then
            sTemp = "0010"
        ElseIf cboBaudRate.Text = "460800" Then
            sTemp = "0011"
        ElseIf cboBaudRate.Text = "921600" Then
            sTemp = "0012"
        ElseIf cboBaudRate.Text = "1843200" Then
            sTemp = "0013"
        ElseIf cboBaudRate.Text = "3686400" Then
            sTemp = "0014"
        ElseIf cboBaudRate.Text = "4500000" Then
            sTemp = "0015"
        End If
        If _useTcp Then
            sRecvTemp = Modbus06H_TCP(&H0, &H12D, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, &H12D, sTemp, False)
        End If


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The reply is read as hex and the code as decimal. For example, the code "0010" matches
        ' the reply "000A", since both equal 10. An empty reply always counts as a failure.
        If sRecvTemp = "" Or Not Val("&H" & sRecvTemp) = Val(sTemp) Then
            ErrHandle()
            Exit Sub
        End If
        Thread.Sleep(50)
        '---------------------------------------------------------------------
        '302 Parity
        If cboParity.Text = "None" Then
            ' Parity codes are None 0, Odd 1 and Even 2. Any other text keeps the previous sTemp.
            sTemp = "0000"
        ElseIf cboParity.Text = "Odd" Then
            sTemp = "0001"
        ElseIf cboParity.Text = "Even" Then
            sTemp = "0002"
        End If
        If _useTcp Then
            sRecvTemp = Modbus06H_TCP(&H0, &H12E, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, &H12E, sTemp, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sRecvTemp <> sTemp Then
            ErrHandle()
            Exit Sub
        End If
        Thread.Sleep(50)
        '---------------------------------------------------------------------
        '303 Stopbits

        If cboStopBits.Text = "1" Then
            ' Stop bits 1 and 2 map to codes 0 and 1.
            sTemp = "0000"
        ElseIf cboStopBits.Text = "2" Then
            sTemp = "0001"
        End If
        If _useTcp Then
            ' This register is given in decimal: 303 equals &H12F, the address between the parity
            ' (&H12E) and timeout (&H130) registers.
            sRecvTemp = Modbus06H_TCP(&H0, 303, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, 303, sTemp, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        If sRecvTemp <> sTemp Then
            ErrHandle()
            Exit Sub
        End If
        Thread.Sleep(50)
        '---------------------------------------------------------------------
        '304 Timeout
        sTemp = txtTimeout.Text

        If _useTcp Then
            sRecvTemp = Modbus06H_TCP(&H0, &H130, sTemp, False)
        Else
            sRecvTemp = Modbus06H_RTU(&H0, &H130, sTemp, False)
        End If


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            DisconnectedHandle()
            Exit Sub
        End If
        ' The hex reply is compared with the typed decimal text. For example, a timeout of "20"
        ' matches the reply "0014".
        If Not Val("&H" & sRecvTemp) = sTemp Then
            ErrHandle()
            Exit Sub
        End If
        ' Success is reported only after all six writes have been echoed correctly.
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        SettingForUpdateOK(g_strUpdateSuccess, vbInformation, Me.TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Used when a reply does not match. It replaces the message with the timeout text, clears the
    ''' DI/DO display, hands the timer to SettingForTimeout, and releases the cursor and the
    ''' re-entry flag.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, vbExclamation, Me.TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub
    ''' <summary>
    ''' Used when the port is lost. It removes the module nodes under the selected node, shows the
    ''' current message padded with six spaces, and clears the re-entry flag so the button works
    ''' again.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode) 'OK or NG, remove all nodes

        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

End Class
