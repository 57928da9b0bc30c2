' Runs this module screen's opening and its write of the line settings. The load handler records
' the unscrolled panel tops and chooses the TCP or serial path. On first load it also wires the
' control arrays and captions. It then sets edit mode from the tree node text, reads the serial
' number and stored settings, and only then enables TimerSearch. Resize and scroll depend on
' m_flgLoaded and the iTop fields set during load. The update button writes six registers to
' station 0 in a fixed order, and every failure goes through ErrHandle or DisconnectedHandle,
' which reset the cursor and the m_flgExitUpdate busy flag.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Partial Public Class DigitalOutputForm4
	Inherits System.Windows.Forms.Form

#Region "Form Load, Resize & Scroll"

    ''' <summary>
    ''' Opens the 1255 (WiFi DI/DO/AI) screen: sets up the control arrays and captions on first
    ''' load, picks the edit mode from the tree node text, reads the serial number, line settings,
    ''' CFS, power-on outputs and WiFi settings, then starts polling.
    ''' </summary>
    Public Sub frm1255_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sCaption As String
        Dim iIndex As Integer
        Dim sSN1, sSN2, sSN3, sSN4, sSN5, sSN6 As String
        Dim sResult As String

        ' Both cursors are restored to Default at the end of this handler, which has no early exit
        ' in between.
        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        ' Released by LockWindowUpdate(0) at the end, after all controls are filled.
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' Unscrolled positions; VScrollBar1_ValueChanged offsets the panels from them.
        iTop1 = grpARModules.Top + VScrollBar1.Value
        ' Adding the current scroll value keeps the base correct if the form loads while scrolled:
        ' a Top of 40 with Value 100 records 140, so a later Value of 0 places the panel at 140.
        iTop2 = SSTabModule.Top + VScrollBar1.Value
        iTop3 = grpDO.Top + VScrollBar1.Value
        iTop4 = grpDI.Top + VScrollBar1.Value
        iTop5 = grpAI.Top + VScrollBar1.Value
        g_iDisconnectedCount = 0
        If g_isEthernetConnected = True Then
            ' The address and ports come from the selected module entry, indexed by g_iModuleIndex
            ' and g_iModInfoIndex, and are read only on the Ethernet path.
            _ipAddress = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx

            ' TCP and UDP clients both take the Modbus*_TCP paths.
            If g_strClientType = "TCP" OrElse g_strClientType = "UDP" Then
                _usesTcp = True
            Else
                _usesTcp = False
            End If
        Else
            ' Serial links read through the RTU or ASCII branches chosen from g_sProtocol.
            _usesTcp = False
        End If

        ' The control arrays and language strings are set up only when the form is not reloaded.
        If g_flgReloadFrom = False Then
            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)
            ' The channel counts come from the module entry and, like the arrays below, are taken
            ' only on first load.
            _digitalInputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            _digitalOutputCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' Four DO, CFS and power-on buttons and eight DI indicators are bound by index, so
            ' code that loops over these arrays uses indices 0-3 and 0-7.
            cmdDO(0) = Me.cmdDO0 : cmdDO(1) = Me.cmdDO1 : cmdDO(2) = Me.cmdDO2 : cmdDO(3) = Me.cmdDO3
            cmdCommFailSafe(0) = Me.cmdCommFailSafe0 : cmdCommFailSafe(1) = Me.cmdCommFailSafe1 : cmdCommFailSafe(2) = Me.cmdCommFailSafe2 : cmdCommFailSafe(3) = Me.cmdCommFailSafe3
            cmdPowerOnDO(0) = Me.cmdPowerOnDO0 : cmdPowerOnDO(1) = Me.cmdPowerOnDO1 : cmdPowerOnDO(2) = Me.cmdPowerOnDO2 : cmdPowerOnDO(3) = Me.cmdPowerOnDO3
            DigitalInputPictures(0) = Me.picDI0 : DigitalInputPictures(1) = Me.picDI1 : DigitalInputPictures(2) = Me.DiIndicator2 : DigitalInputPictures(3) = Me.DiIndicator3
            DigitalInputPictures(4) = Me.DiIndicator4 : DigitalInputPictures(5) = Me.DiIndicator5 : DigitalInputPictures(6) = Me.DiIndicator6 : DigitalInputPictures(7) = Me.DiIndicator7

            ' Indices 1 to 4 are the four octets; index 0 stays empty.
            textIP(1) = txtIP1 : textIP(2) = txtIP2 : textIP(3) = txtIP3 : textIP(4) = txtIP4
            textMask(1) = txtMask1 : textMask(2) = txtMask2 : textMask(3) = txtMask3 : textMask(4) = txtMask4
            textGway(1) = txtGway1 : textGway(2) = txtGway2 : textGway(3) = txtGway3 : textGway(4) = txtGway4
            ' One row per analog input, AI0 to AI3, as ReadGridAI fills them.
            GridAI.RowCount = 4

            ' Captions come from LoadLangString by fixed ids, while the button captions reuse the
            ' shared g_strCmdUpdate and g_strCmdRestore texts.
            Label4.Text = LoadLangString("1000")
            Label3.Text = LoadLangString("1003")
            Label22.Text = LoadLangString("1004")
            Label63.Text = LoadLangString("1005")
            Label24.Text = LoadLangString("1006")
            Label23.Text = LoadLangString("1007")
            lblTimeout.Text = LoadLangString("8999") + " :"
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
            Label28.Text = LoadLangString("1030")
            cmdRestoreWiFi.Text = g_strCmdRestore
            cmdUpdateWiFi.Text = g_strCmdUpdate
            TabWiFi.Text = " " + LoadLangString("0511")
        End If

        ' A "*" as the second character marks an editable node, e.g. "(*)A12"; otherwise the
        ' caption is whatever follows the first ")".
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            ' Worked example: "(*)A12" has length 6, so Mid from position 4 for 3 characters gives
            ' "A12", and edit mode is on.
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            ' For "(1)A12", InStr finds ")" at 3 and Mid from 4 for 6-3 characters gives "A12";
            ' with no ")", iIndex is 0 and the whole text is kept.
            iIndex = InStr(g_SelectedNode.Text, ")", CompareMethod.Binary)
            sCaption = Mid(g_SelectedNode.Text, iIndex + 1, Len(g_SelectedNode.Text) - iIndex)
            g_flgUpdate = False
        End If
        g_flgQueryDIDO = True

        ' The CFS, power-on and port inputs follow the edit mode, so a non-editable node shows
        ' these values but cannot change them.
        txtTimeoutCFS.Enabled = g_flgUpdate
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        ' The status bar shows the server IP on Ethernet and the serial settings otherwise.
        If g_isEthernetConnected = True Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        End If
        frmMainMDI.Status2.Text = g_strStation + " " + CStr(g_iStation)
        g_flgStopQuerying = False

        ' Six registers from 214 are the serial number, 4 hex characters each.
        sResult = ""
        ' When g_sGartatiaKey holds this fixed marker value, a fixed 24-character reply is used
        ' and no read is sent.
        If g_sGartatiaKey = "GartatiaKey" Then
            sResult = "000100020003000400050006"
        ElseIf _usesTcp = True Then
            sResult = Modbus03H_TCP(g_iStation, 214, 6, False)
        ElseIf g_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(g_iStation, 214, 6, False)
        ElseIf g_sProtocol = "ASCII" Then
            sResult = Modbus03H_ASCII(g_iStation, 214, 6, False)
        End If

        ' An empty reply leaves the label blank; this also covers the case where no protocol
        ' branch matched.
        If sResult = "" Then
            lblSerialNumber.Text = sResult
        Else
            ' Each 4-character slice is one register, so "000100020003000400050006" shows as
            ' "0001-0002-0003-0004-0005-0006".
            sSN1 = Mid(sResult, 1, 4)
            sSN2 = Mid(sResult, 5, 4)
            sSN3 = Mid(sResult, 9, 4)
            sSN4 = Mid(sResult, 13, 4)
            sSN5 = Mid(sResult, 17, 4)
            sSN6 = Mid(sResult, 21, 4)
            lblSerialNumber.Text = (sSN1 & "-" & sSN2 & "-" & sSN3 & "-" & sSN4 & "-" & sSN5 & "-" & sSN6)
        End If

        ' The full node text is passed, and the outcome is judged by g_strErrMessage just below.
        ReadModuleCommParameters(g_SelectedNode.Text)
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        Else
            ' Any message other than "OK" marks the DI/DO display as disconnected, but loading
            ' carries on with the remaining reads.
            ClearDIDOForTimeout("Disconnected")
        End If

        ReadCFS(False)
        ReadPODO(False)
        ReadWiFi(False)

        m_flgBypassScanIP = False

        ' The WiFi controls follow the same edit mode as the CFS and port inputs.
        Me.cboMode.Enabled = g_flgUpdate
        Me.chkEncryption.Enabled = g_flgUpdate
        Me.txtSSID.Enabled = g_flgUpdate
        Me.cboChannel.Enabled = g_flgUpdate
        Me.txtPassword.Enabled = g_flgUpdate
        Me.cboPower.Enabled = g_flgUpdate
        Me.cboProtocolWiFi.Enabled = g_flgUpdate
        Me.cmdRestoreWiFi.Enabled = g_flgUpdate
        Me.cmdUpdateWiFi.Enabled = g_flgUpdate

        ' SetLayout runs after the WiFi read, using whatever text cboMode holds at that point.
        SetLayout(cboMode.Text)

        ' Polling starts only once every control has been filled.
        TimerSearch.Enabled = True
        grpARModules.Text = " " + g_sCaption + " Modbus "
        LockWindowUpdate(0)
        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' This flag is set last so that Resize ignores events raised while the form is still being
        ' built.
        m_flgLoaded = True
    End Sub

    Private Sub frm1255_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Until load finishes, the resize is skipped entirely.
        If Not m_flgLoaded Then Exit Sub

        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        ' The scroll bar sits 3 pixels inside the right edge of picModule and spans its height
        ' less 3.
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3
    End Sub

    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
        ' Every panel moves up by the scroll value from its recorded position.
        grpARModules.Top = iTop1 - VScrollBar1.Value
        SSTabModule.Top = iTop2 - VScrollBar1.Value
        grpDO.Top = iTop3 - VScrollBar1.Value
        grpDI.Top = iTop4 - VScrollBar1.Value
        grpAI.Top = iTop5 - VScrollBar1.Value
    End Sub

#End Region

#Region "Module Comm Parameters"

    ''' <summary>
    ''' Writes station, protocol, baud, parity, stop bits and timeout to registers 299-304 of
    ''' station 0 (INIT mode only); each write must echo its value before the next starts.
    ''' </summary>
    Private Sub cmdUpdateModuleCommParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateModuleCommParameter.Click
        Dim sModbusAddr As String
        Dim sRtnValue As String
        Dim m_chStart As String

        ' Both checks run before the busy flag is touched, so leaving here needs no reset.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If isInitMode() = False Then Exit Sub

        ' From here on, a failing call continues to the next line; Err.Number is tested only after
        ' the buffer discards.
        On Error Resume Next
        ' Blocks a second run while one is in progress; every exit below clears the flag.
        If m_flgExitUpdate = True Then Exit Sub
        m_flgExitUpdate = True
        ' Buffers are discarded only on serial links, and a failure there is reported as the COM
        ' port being disconnected.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                m_flgExitUpdate = False
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        m_chStart = txtDec.Text
        ' Expected echo of the address write: "26" gives "001A".
        sModbusAddr = Strings.Right("000" & Hex(m_chStart), 4)
        If _usesTcp = True Then
            ' Every write here goes to station 0, not g_iStation. The serial path uses the RTU
            ' write for each register, whatever g_sProtocol holds.
            sRtnValue = Modbus06H_TCP(0, 299, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 299, m_chStart, False)
        End If
        ' A g_strErrMessage equal to the COM-disconnected text is checked before the echo, so a
        ' lost port removes the module nodes rather than showing a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> sModbusAddr Then
            Call ErrHandle()
            Exit Sub
        Else
            ' For "26", the echo "001A" is shown as "*1A".
            txtHex.Text = "*" & Strings.Right(sRtnValue, 2)
        End If

        ' A 50 ms pause separates each write from the next.
        Threading.Thread.Sleep(50)
        ' The protocol codes are Modbus-RTU 0, Modbus-ASCII 1 and any other text 2.
        If cboProtocol.Text = "Modbus-RTU" Then
            m_chStart = "0000"
        ElseIf cboProtocol.Text = "Modbus-ASCII" Then
            m_chStart = "0001"
        Else
            m_chStart = "0002"
        End If
        If _usesTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 300, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 300, m_chStart, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)
        ' Each baud code is the position in this list, counting from 0 for 1200.
        Select Case cboBaudRate.Text
            Case "1200" : m_chStart = "0000"
            Case "2400" : m_chStart = "0001"
            Case "4800" : m_chStart = "0002"
            Case "9600" : m_chStart = "0003"
            Case "14400" : m_chStart = "0004"
            Case "19200" : m_chStart = "0005"
            Case "28800" : m_chStart = "0006"
            Case "38400" : m_chStart = "0007"
            Case "57600" : m_chStart = "0008"
            Case "115200" : m_chStart = "0009"
            Case "230400" : m_chStart = "0010"
            Case "460800" : m_chStart = "0011"
            Case "921600" : m_chStart = "0012"
        End Select
        If _usesTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 301, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 301, m_chStart, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue = "" Or Val("&H" & sRtnValue) <> Val(m_chStart) Then
            Call ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)
        If cboParity.Text = "None" Then
            m_chStart = "0000"
        ElseIf cboParity.Text = "Odd" Then
            m_chStart = "0001"
        ElseIf cboParity.Text = "Even" Then
            m_chStart = "0002"
        End If
        If _usesTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 302, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 302, m_chStart, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)
        If cboStopBits.Text = "1" Then
            m_chStart = "0000"
        ElseIf cboStopBits.Text = "2" Then
            m_chStart = "0001"
        End If
        If _usesTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 303, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 303, m_chStart, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue <> m_chStart Then
            Call ErrHandle()
            Exit Sub
        End If

        Threading.Thread.Sleep(50)
        ' The timeout is written from txtTimeout exactly as typed.
        m_chStart = txtTimeout.Text
        If _usesTcp = True Then
            sRtnValue = Modbus06H_TCP(0, 304, m_chStart, False)
        Else
            sRtnValue = Modbus06H_RTU(0, 304, m_chStart, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call DisconnectedHandle()
            Exit Sub
        ElseIf sRtnValue = "" Or Val("&H" & sRtnValue) <> Val(m_chStart) Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Only a run in which all six writes succeed reaches this point and reports success.
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
        Call SettingForUpdateOK(g_strUpdateSuccess, MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' An unexpected echo is reported as a timeout; also clears the busy flag.
    ''' </summary>
    Private Sub ErrHandle()
        ' ClearDIDOForTimeout runs before SettingForTimeout, so the display is cleared before the
        ' message is shown.
        g_strErrMessage = g_strTimeout
        Call ClearDIDOForTimeout("Disconnected")
        Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Removes the module from the tree before reporting, then clears the busy flag.
    ''' </summary>
    Private Sub DisconnectedHandle()
        ' Unlike ErrHandle, this path does not call SettingForTimeout; the message box shows
        ' g_strErrMessage padded with six spaces.
        RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
        m_flgExitUpdate = False
    End Sub

#End Region
End Class
