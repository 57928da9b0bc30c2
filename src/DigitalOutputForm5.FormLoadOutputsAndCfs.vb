' Loads and runs the window for a digital-output module. On load, it picks the Ethernet or serial
' link, wires the control arrays and language text on first load, and parses the tree node's
' caption to choose between update mode (editable) and view-only mode. It then reads the serial
' number, communication parameters, CFS, PowerOnDO and Ethernet settings before starting
' TimerSearch. The click handlers write one output channel at a time or toggle buttons locally.
' The form's shared state includes the tags of the cmdDO and cmdCommFailSafe buttons, the m_
' connection fields, and the global error text in g_strErrMessage, which most steps check after
' talking to the module.
Imports System.Timers
Imports System.Management

Partial Public Class DigitalOutputForm5
    Inherits System.Windows.Forms.Form

#Region "Form Load, Resize & Scroll"

    ''' <summary>
    ''' Fills the form from the selected tree node and the connected module. g_flgReloadFrom skips
    ''' the one-time wiring when the form is reloaded. LockWindowUpdate stops the MDI window from
    ''' redrawing until the matching LockWindowUpdate(0&amp;) near the end, so the many control
    ''' changes appear at once.
    ''' </summary>
    Public Sub frm1869_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iCol As Integer
        Dim sCaption, sSerialNumber, sTmp1, sTmp2, sTmp3, sTmp4, sTmp5, sTmp6 As String
        Dim iStart As Integer

        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor
        LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' These are the unscrolled positions (a reload may find the controls scrolled).
        ' VScrollBar1_ValueChanged offsets the controls from them.
        iTop1 = Me.grpARModules.Top + VScrollBar1.Value
        ' Example: if grpARModules sits at Top 20 while the scroll value is 50, iTop1 stores 70.
        iTop2 = Me.SSTabModule.Top + VScrollBar1.Value
        iTop3 = Me.grpDO.Top + VScrollBar1.Value
        g_iDisconnectedCount = 0

        If g_isEthernetConnected = True Then
            ' Only TCP and UDP client types use the Modbus TCP calls; every other case, including
            ' a serial link, uses the RTU calls.
            m_flgTCP = (g_strClientType = "TCP" Or g_strClientType = "UDP")
            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
        Else
            m_flgTCP = False
        End If

        If g_flgReloadFrom = False Then

            MyBase.MdiParent = frmMainMDI
            picModule.Location = New Point(3, 5)
            ' m_iDO is the channel count used later by cmdDO_Click to rebuild the output word, so
            ' it must not exceed the eight cmdDO buttons wired below.
            m_iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            '*** Default create data type
            cmdDO(0) = Me.cmdDO0 : cmdDO(1) = Me.cmdDO1 : cmdDO(2) = Me.cmdDO2 : cmdDO(3) = Me.cmdDO3
            ' The arrays map a channel index to its designer control, so the shared handlers can
            ' work from an index instead of a sender.
            cmdDO(4) = Me.cmdDO4 : cmdDO(5) = Me.cmdDO5 : cmdDO(6) = Me.cmdDO6 : cmdDO(7) = Me.cmdDO7
            cmdCommFailSafe(0) = Me.cmdCommFailSafe0 : cmdCommFailSafe(1) = Me.cmdCommFailSafe1 : cmdCommFailSafe(2) = Me.cmdCommFailSafe2 : cmdCommFailSafe(3) = Me.cmdCommFailSafe3
            cmdCommFailSafe(4) = Me.cmdCommFailSafe4 : cmdCommFailSafe(5) = Me.cmdCommFailSafe5 : cmdCommFailSafe(6) = Me.cmdCommFailSafe6 : cmdCommFailSafe(7) = Me.cmdCommFailSafe7
            cmdPowerOnDO(0) = Me.cmdPowerOnDO0 : cmdPowerOnDO(1) = Me.cmdPowerOnDO1 : cmdPowerOnDO(2) = Me.cmdPowerOnDO2 : cmdPowerOnDO(3) = Me.cmdPowerOnDO3
            cmdPowerOnDO(4) = Me.cmdPowerOnDO4 : cmdPowerOnDO(5) = Me.cmdPowerOnDO5 : cmdPowerOnDO(6) = Me.cmdPowerOnDO6 : cmdPowerOnDO(7) = Me.cmdPowerOnDO7

            textIP(1) = txtIP1 : textIP(2) = txtIP2 : textIP(3) = txtIP3 : textIP(4) = txtIP4
            textMask(1) = txtMask1 : textMask(2) = txtMask2 : textMask(3) = txtMask3 : textMask(4) = txtMask4
            textGway(1) = txtGway1 : textGway(2) = txtGway2 : textGway(3) = txtGway3 : textGway(4) = txtGway4

            txtDOAlias(0) = Me.txtDQ0 : txtDOAlias(1) = Me.txtDQ1 : txtDOAlias(2) = Me.txtDQ2 : txtDOAlias(3) = Me.txtDQ3
            txtDOAlias(4) = Me.ChannelValueTextBox4 : txtDOAlias(5) = Me.ChannelValueTextBox5 : txtDOAlias(6) = Me.ChannelValueTextBox6 : txtDOAlias(7) = Me.ChannelValueTextBox7


            '*** Show all Language string on each control
            Me.Label111.Text = LoadLangString("1000")
            Me.Label110.Text = LoadLangString("1003")
            Me.Label107.Text = LoadLangString("1004")
            Me.Label106.Text = LoadLangString("1005")
            Me.Label103.Text = LoadLangString("1006")
            Me.Label105.Text = LoadLangString("1007")
            Me.Label25.Text = LoadLangString("1008")
            Me.TabSettings.Text = LoadLangString("0070")
            Me.grpCFS.Text = " " & LoadLangString("1051") & " "
            Me.grpPODO.Text = " " & LoadLangString("1052") & " "
            Me.Label18.Text = LoadLangString("1014")
            Me.cmdRestoreCFS.Text = g_strCmdRestore
            Me.cmdUpdateCFS.Text = g_strCmdUpdate
            Me.cmdReset.Text = LoadLangString("0490")
            Me.cmdRestorePODO.Text = g_strCmdRestore
            Me.cmdUpdatePODO.Text = g_strCmdUpdate


            Me.grpDO.Text = " " & LoadLangString("1020") & " "
            Me.Label28.Text = LoadLangString("1030")

            ' The language string is reused with "WiFi" replaced by "Ethernet".
            Me.TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet")
            Me.cmdRestoreEthernet.Text = g_strCmdRestore
            Me.cmdUpdateEthernet.Text = g_strCmdUpdate

            Me.TabAlias.Text = LoadLangString("0221")
            Me.grpDOAlias.Text = " " & LoadLangString("1020") & " "
            Me.cmdRestoreAlias.Text = g_strCmdRestore
            Me.cmdUpdateAlias.Text = g_strCmdUpdate
            Me.cmdClearAlias.Text = LoadLangString("0077")
            Me.cmdDefaultAlias.Text = LoadLangString("0078")

        End If

        ' A '*' as the second character of the node text marks update mode, and the caption starts
        ' at the fourth character. Example: "(*)Mod" gives "Mod" and g_flgUpdate = True.
        ' Otherwise, the caption is whatever follows the first ')'. Example: "(3)Mod" has iStart =
        ' 3 and also gives "Mod", with g_flgUpdate = False.
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iStart = InStr(g_SelectedNode.Text, ")")
            sCaption = Mid(g_SelectedNode.Text, iStart + 1, Len(g_SelectedNode.Text) - iStart)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True

        ' Every editing control follows g_flgUpdate, so view-only nodes show values but cannot
        ' change them.
        Me.txtTimeoutCFS.Enabled = g_flgUpdate
        Me.cmdRestoreCFS.Enabled = g_flgUpdate
        Me.cmdUpdateCFS.Enabled = g_flgUpdate
        Me.cmdReset.Enabled = g_flgUpdate
        Me.cmdRestorePODO.Enabled = g_flgUpdate
        Me.cmdUpdatePODO.Enabled = g_flgUpdate

        For iCol = 0 To UBound(Me.txtDOAlias)
            Me.txtDOAlias(iCol).Enabled = g_flgUpdate
        Next
        Me.cmdClearAlias.Enabled = g_flgUpdate
        Me.cmdDefaultAlias.Enabled = g_flgUpdate
        Me.cmdRestoreAlias.Enabled = g_flgUpdate
        Me.cmdUpdateAlias.Enabled = g_flgUpdate

        If g_isEthernetConnected = True Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP

            lnkToIP.Visible = True
            lnkToIP.Text = "http://" & m_sServerIP

        Else
            frmMainMDI.Status1.Text = g_sProtocol
            ' For a serial link, the status bar shows the baud rate followed by the other serial
            ' settings.
            frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings

            lnkToIP.Visible = False
        End If

        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        g_flgStopQuerying = False
        sSerialNumber = ""

        ' When g_sGartatiaKey equals "GartatiaKey", a fixed serial is shown and the module is not
        ' queried. cmdDO_Click returns early in the same case.
        If g_sGartatiaKey = "GartatiaKey" Then
            sSerialNumber = "000100020003000400050006" '12 bytes
        ElseIf m_flgTCP = True Then
            ' Reads six registers at address 214 with Modbus function 03H. The reply is handled as
            ' a hex string.
            sSerialNumber = Modbus03H_TCP(g_iStation, 214, 6, False)
        Else
            sSerialNumber = Modbus03H_RTU(g_iStation, 214, 6, False)
        End If

        ' An empty reply leaves the label blank. Over TCP, it also sets g_iDisconnectedCount to
        ' 10.
        If sSerialNumber = "" Then
            Me.lblSerialNumber.Text = sSerialNumber
            If m_flgTCP = True Then g_iDisconnectedCount = 10
        Else
            ' The reply is split into six 4-character groups. The fixed value above becomes
            ' "0001-0002-0003-0004-0005-0006". A shorter reply leaves empty groups at the end,
            ' because Mid returns "" past the end of the string.
            sTmp1 = Mid(sSerialNumber, 1, 4)
            sTmp2 = Mid(sSerialNumber, 5, 4)
            sTmp3 = Mid(sSerialNumber, 9, 4)
            sTmp4 = Mid(sSerialNumber, 13, 4)
            sTmp5 = Mid(sSerialNumber, 17, 4)
            sTmp6 = Mid(sSerialNumber, 21, 4)

            Me.lblSerialNumber.Text = sTmp1 & "-" & sTmp2 & "-" & sTmp3 & "-" & sTmp4 & "-" & sTmp5 & "-" & sTmp6
        End If

        Call ReadModuleCommParameters(g_SelectedNode.Text)
        ' The current baud rate is kept as the "previous" rate right after the parameters are
        ' read.
        g_iPreBaudRate = g_iBaudRate

        ' "OK" shows the Polling status. Any other message clears the DI/DO display as
        ' disconnected.
        If g_strErrMessage = "OK" Then
            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
        ElseIf Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            Call ClearDIDOForTimeout("Disconnected")
        End If

        '*** Read CFS ***
        Call ReadCFS(False)

        '*** Read PowerOnDO ***
        Call ReadPODO(False)

        '*** Read Ethernet setting
        Call ReadEthernet(False)

        ' SetIP runs after ReadEthernet, so it works on the settings just read.
        Call SetIP()

        Call ReadData(1255, 8)

        m_flgBypassScanIP = False

        Me.txtSSID.Enabled = g_flgUpdate
        Me.txtPassword.Enabled = g_flgUpdate
        Me.txtID.Enabled = g_flgUpdate
        Me.cboProtocolEthernet.Enabled = g_flgUpdate
        Me.optDHCP.Enabled = g_flgUpdate
        Me.optUseIP.Enabled = g_flgUpdate
        Me.txtLPort.Enabled = g_flgUpdate
        Me.txtRPort.Enabled = g_flgUpdate
        Me.chkAuto.Enabled = g_flgUpdate
        Me.txtAuto.Enabled = g_flgUpdate
        Me.cmdRestoreEthernet.Enabled = g_flgUpdate
        Me.cmdUpdateEthernet.Enabled = g_flgUpdate

        ' Polling starts only after all initial reads, so the timer does not compete with them for
        ' the link.
        Me.TimerSearch.Enabled = True


        Me.grpARModules.Text = " " & g_sCaption & " Modbus "
        LockWindowUpdate(0&)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' Set last so that Resize, which runs during loading, does nothing until the controls are
        ' in place.
        m_flgLoaded = True

    End Sub
    ''' <summary>
    ''' Keeps picModule 8 pixels smaller than the form and docks the scroll bar to its right edge,
    ''' with a 3-pixel margin.
    ''' </summary>
    Private Sub frm1869_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If m_flgLoaded = False Then Exit Sub
        Me.picModule.Height = Me.Height - 8
        Me.picModule.Width = Me.Width - 8

        Me.VScrollBar1.Left = Me.picModule.Width - Me.VScrollBar1.Width - 3
        Me.VScrollBar1.Top = 0
        Me.VScrollBar1.Height = Me.picModule.Height - 3

    End Sub
    ''' <summary>
    ''' Moves the three panels up by the scroll value from their stored unscrolled tops. Example:
    ''' iTop1 = 70 and a value of 50 place grpARModules at 20.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged

        Me.grpARModules.Top = iTop1 - VScrollBar1.Value
        Me.SSTabModule.Top = iTop2 - VScrollBar1.Value
        Me.grpDO.Top = iTop3 - VScrollBar1.Value

    End Sub
#End Region

#Region "DO : CFS & PowerOnDO"

    ''' <summary>
    ''' Common timeout path. It replaces the error text with the timeout message, clears the
    ''' display, and passes True to SettingForTimeout (cmdDO_Click passes False). It also resets
    ''' m_flgExitUpdate.
    ''' </summary>
    Private Sub ErrHandle()

        g_strErrMessage = g_strTimeout
        Call ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Removes the selected module's nodes from the tree and reports g_strErrMessage. Like
    ''' ErrHandle, it restores the cursor and clears m_flgExitUpdate.
    ''' </summary>
    Private Sub DisconnectedHandle()

        Call RemoveModuleNodes(g_SelectedNode)
        Me.Cursor = Cursors.Default
        MsgBox(g_strErrMessage & Space(6), vbExclamation, "Module Utility")
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub
    ''' <summary>
    ''' Writes one output channel with Modbus function 05H. A button whose Tag is "0" is switched on
    ''' by sending FF, and a Tag of "1" is switched off by sending 00. The Tag and image are toggled
    ''' only after a successful reply, so a failed write leaves the button showing the old state.
    ''' The channel's address is iOffset + Index, so channel 3 writes to 19.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)

        Dim sDO, sResultDO, sResultHex, sVal As String
        Dim iIndex As Integer
        Const iOffset As Integer = 16

        ' The same early return taken by the load path's fixed-serial case, so no write is sent.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        '*** Prevent user press Command button repeatedly
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sResultHex = ""

        sVal = ""
        ' A Tag other than "0" or "1" leaves sVal empty, and the toggle below changes nothing.
        If cmdDO(Index).Tag = "0" Then
            sVal = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            sVal = "00"
        End If

        ' In update mode, the write is addressed to station 0.
        If g_flgUpdate = True Then g_iStation = 0
        sDO = sVal & "00"

        '*** Prevent serial port is closed.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            Call modOperationMDI.SerialPort1.DiscardInBuffer()
            Call modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If


        If m_flgTCP = True Then
            sResultHex = Modbus05H_TCP(g_iStation, iOffset + Index, sVal)
        Else
            sResultHex = Modbus05H_RTU(g_iStation, iOffset + Index, sVal)
        End If


        If g_isEthernetConnected = False Then
            ' The Modbus call can set this disconnected text itself. The check runs before the
            ' general OK test, so a lost COM port takes the ComIsDisconnected path rather than the
            ' timeout path.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_strErrMessage = "OK" AndAlso sResultHex <> "" Then
            ' Waits for a time derived from the baud rate before the display is updated.
            Threading.Thread.Sleep(Delay(g_iBaudRate))

        Else
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, False)
            Exit Sub
        End If

        ' A Tag of "1" (on) shows image 4, and a Tag of "0" (off) shows image 5.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"

        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"

        End If

        sDO = ""
        ' Builds a bit string with the highest channel first. Example: with m_iDO = 8 and only
        ' channels 0 and 2 on, sDO is "00000101". The halves "0000" and "0101" are each passed to
        ' BinToHex.
        For iIndex = m_iDO - 1 To 0 Step -1
            sDO = sDO & cmdDO(iIndex).Tag
        Next

        sResultHex = BinToHex(Mid(sDO, 1, 4)) & BinToHex(Mid(sDO, 5, 4))
        Me.txtDO.Text = "0x" & sResultHex

        Me.Cursor = Cursors.Default
        ' Releases the repeat-press guard taken by CommandButtonPreHandle and restarts polling,
        ' which was held during the write.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        Me.TimerSearch.Enabled = True

    End Sub
    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        Call cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        Call cmdDO_Click(1)
    End Sub
    Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
        Call cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO3.Click
        Call cmdDO_Click(3)
    End Sub
    Private Sub cmdDO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO4.Click
        Call cmdDO_Click(4)
    End Sub
    Private Sub cmdDO5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO5.Click
        Call cmdDO_Click(5)
    End Sub
    Private Sub cmdDO6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO6.Click
        Call cmdDO_Click(6)
    End Sub
    Private Sub cmdDO7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO7.Click
        Call cmdDO_Click(7)
    End Sub
    ''' <summary>
    ''' Only flips the button's Tag and image between "1" and "0". Nothing is sent to the module
    ''' here, so the new state exists only in the form until another handler sends it.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        ' Clicks are ignored while the tree is busy, and view-only mode shows a message instead.
        ' No toggling happens unless the last communication ended with "OK".
        If g_isTreeProcessing = True Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation, "Module Utility")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"

        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"

        End If

    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe0.Click
        Call cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        Call cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
        Call cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
        Call cmdCommFailSafe_Click(3)
    End Sub
    Private Sub cmdCommFailSafe4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe4.Click
        Call cmdCommFailSafe_Click(4)
    End Sub
    Private Sub cmdCommFailSafe5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe5.Click
        Call cmdCommFailSafe_Click(5)
    End Sub
    Private Sub cmdCommFailSafe6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe6.Click
        Call cmdCommFailSafe_Click(6)
    End Sub
    Private Sub cmdCommFailSafe7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe7.Click
        Call cmdCommFailSafe_Click(7)
    End Sub

    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress


        ' Lets through the locale's decimal separator, backspace (8) and the digits 0-9. Any other
        ' key is replaced with Chr(0).
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then
            Exit Sub

        ElseIf Asc(e.KeyChar) <> 8 Then

            If Asc(e.KeyChar) < Asc("0") Or Asc(e.KeyChar) > Asc("9") Then
                e.KeyChar = Chr(0)
            End If

        End If

    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave

        ' Val keeps only the leading numeric part. Example: "12abc" becomes "12", and an empty box
        ' becomes "0".
        sender.Text = Val(sender.Text)

    End Sub
    ''' <summary>
    ''' Reads the CFS and PowerOnDO values back from the module. ReadPODO runs only if ReadCFS
    ''' succeeds.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click

        Dim flgOK As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        '*** Prevent serial port is closed.
        On Error Resume Next
        If g_isEthernetConnected = False Then
            Call modOperationMDI.SerialPort1.DiscardInBuffer()
            Call modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        flgOK = ReadCFS(True)
        If flgOK = True Then flgOK = ReadPODO(True)

        ' Runs whether or not the reads succeeded, so SettingParams(TimerSearch) is always called
        ' after the reads. The success message appears only when both reads return True.
        Call SettingParams(TimerSearch)

        If flgOK = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Module Utility")

    End Sub
#End Region

End Class
