Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
' Load, DO, comm fail-safe toggles and restore. EthernetSettingsForm (1855) has the same
' tabs, registers and alias blocks as this screen.
Partial Public Class EthernetSettingsForm2
    Inherits System.Windows.Forms.Form
    Public Sub frm1955_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim iLen As Integer
        Dim sData, sSN1, sSN2, sSN3, sSN4, sNodeCaption, sSN6 As String
        Dim v As Integer
        Dim sSN5 As String

        Dim i As Integer


        Me.Cursor = Cursors.WaitCursor
        frmTree.Cursor = Cursors.WaitCursor

        ' The main window stops repainting until the LockWindowUpdate(0) call near the end. Any
        ' early exit added in between would leave it frozen.
        modAPI.LockWindowUpdate(CLng(frmMainMDI.Handle))

        ' The original tops are stored so the scroll handler can offset each group from where it
        ' started.
        iTop1 = grpARModules.Top
        iTop2 = SSTabModule.Top
        iTop3 = grpDO.Top
        iTop4 = grpDI.Top

        modOperationMDI.g_iDisconnectedCount = 0

        If g_isEthernetConnected = True Then
            _usingTcp = (g_strClientType = "TCP" Or g_strClientType = "UDP")

            m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
            m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
            m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
            m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
        Else
            _usingTcp = False
        End If


        ' Control arrays and captions are set up only on the first load. A reload reuses them.
        If Not g_flgReloadFrom Then

            Me.MdiParent = frmMainMDI
            picModule.Location = New System.Drawing.Point(3, 5)

            m_iDI = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh
            m_iDO = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDOCh

            ' The array index matches the output number that the index-based click handlers use.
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
            picDI(7) = picDI7


            ' The IP, mask and gateway arrays start at index 1. The other arrays start at 0.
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


            txtDIAlias(0) = txtDI0
            txtDIAlias(1) = txtDI1
            txtDIAlias(2) = txtDI2
            txtDIAlias(3) = txtDI3
            txtDIAlias(4) = txtDI4
            txtDIAlias(5) = txtDI5
            txtDIAlias(6) = txtDI6
            txtDIAlias(7) = txtDI7

            txtDOAlias(0) = txtDQ0
            txtDOAlias(1) = txtDQ1
            txtDOAlias(2) = txtDQ2
            txtDOAlias(3) = txtDQ3

            Label111.Text = LoadLangString("1000")
            Label110.Text = LoadLangString("1003")
            Label107.Text = LoadLangString("1004")
            Label106.Text = LoadLangString("1005")
            Label103.Text = LoadLangString("1006")
            Label105.Text = LoadLangString("1007")
            Label25.Text = LoadLangString("1008")

            TabSettings.Text = LoadLangString("0070")
            grpCFS.Text = " " & LoadLangString("1051") & " "
            grpPODO.Text = " " & LoadLangString("1052") & " "

            Label18.Text = LoadLangString("1014") '"Power-on DO Value (Manual Output)"

            cmdRestoreCFS.Text = g_strCmdRestore
            cmdUpdateCFS.Text = g_strCmdUpdate
            cmdRestorePODO.Text = g_strCmdRestore
            cmdUpdatePODO.Text = g_strCmdUpdate

            grpDO.Text = " " & LoadLangString("1020") & " "
            Label28.Text = LoadLangString("1030")  ' "DO Value"

            grpDI.Text = " " & LoadLangString("1021") & " "
            Label27.Text = LoadLangString("1031")  ' "DI Value"


            ' This caption reuses string 0511 with "WiFi" replaced by "Ethernet".
            TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet")
            cmdRestoreEthernet.Text = g_strCmdRestore '"Restore"
            cmdUpdateEthernet.Text = g_strCmdUpdate ' "Update"

            TabAlias.Text = LoadLangString("0221")
            grpDOAlias.Text = " " & LoadLangString("1020") & " "
            grpDIAlias.Text = " " & LoadLangString("1021") & " "
            cmdRestoreAlias.Text = g_strCmdRestore
            cmdUpdateAlias.Text = g_strCmdUpdate
            cmdClearAlias.Text = LoadLangString("0077")
            cmdDefaultAlias.Text = LoadLangString("0078")

        End If

        ' A "*" as the second character marks the node as editable. The field name then runs from
        ' character 4 to the end. Otherwise it is the text after the first ")".
        If Mid(g_SelectedNode.Text, 2, 1) = "*" Then
            sNodeCaption = Mid(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
            g_flgUpdate = True
        Else
            iLen = InStr(g_SelectedNode.Text, ")")
            sNodeCaption = Mid(g_SelectedNode.Text, iLen + 1, Len(g_SelectedNode.Text) - iLen)
            g_flgUpdate = False
        End If

        g_flgQueryDIDO = True   ' Set possible to query DI/DO

        'Input field
        txtTimeoutCFS.Enabled = g_flgUpdate
        ' g_flgUpdate decides whether every settings control and button on the form can be used.
        cmdRestoreCFS.Enabled = g_flgUpdate
        cmdUpdateCFS.Enabled = g_flgUpdate
        cmdRestorePODO.Enabled = g_flgUpdate
        cmdUpdatePODO.Enabled = g_flgUpdate

        For i = 0 To UBound(txtDOAlias)
            txtDOAlias(i).Enabled = g_flgUpdate
        Next i

        For i = 0 To UBound(txtDIAlias)
            txtDIAlias(i).Enabled = g_flgUpdate
        Next i

        cmdClearAlias.Enabled = g_flgUpdate
        cmdDefaultAlias.Enabled = g_flgUpdate

        cmdRestoreAlias.Enabled = g_flgUpdate
        cmdUpdateAlias.Enabled = g_flgUpdate

        'status bar
        If g_isEthernetConnected Then
            frmMainMDI.Status1.Text = g_strConnectType
            frmMainMDI.Status3.Text = "IP : " & m_sServerIP
            lnkToIP.Visible = 1
            lnkToIP.Text = "http://" & m_sServerIP
        Else
            frmMainMDI.Status1.Text = g_sProtocol
            frmMainMDI.Status3.Text = g_strSettings & " " & CStr(g_iBaudRate) & "," & g_sSettings
            lnkToIP.Visible = 0

        End If
        frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

        'Buffer the whole register
        g_flgStopQuerying = False   ' Allow to query

Retry:
        sData = ""
        ' When the key equals this literal, no request is sent and a fixed 24-character reply is
        ' used instead. It has the same length the slicing below expects.
        If g_sGartatiaKey = "GartatiaKey" Then
            sData = "000100020003000400050006"
        Else
            If _usingTcp = True Then   '=== TCP ==== 
                sData = Modbus03H_TCP(g_iStation, 214, 6, False)
            Else                      '=== RTU ====
                sData = Modbus03H_RTU(g_iStation, 214, 6, False)
            End If
        End If


        ' An empty reply leaves the serial number blank. Over TCP it also sets the disconnected
        ' count to 10.
        If sData = "" Then
            lblSerialNumber.Text = sData
            If _usingTcp = True Then
                g_iDisconnectedCount = 10
            End If
        Else
            ' The reply is split into six 4-character groups, one per register, at positions 1, 5,
            ' 9, 13, 17 and 21. A 24-character reply fills all six groups, and the serial number
            ' shows them joined by "-".
            sSN1 = VB.Mid(sData, 1, 4)
            sSN2 = VB.Mid(sData, 5, 4)
            sSN3 = VB.Mid(sData, 9, 4)
            sSN4 = VB.Mid(sData, 13, 4)
            sSN5 = VB.Mid(sData, 17, 4)
            sSN6 = VB.Mid(sData, 21, 4)

            lblSerialNumber.Text = sSN1 & "-" & sSN2 & "-" & sSN3 & "-" & sSN4 & "-" & sSN5 & "-" & sSN6
        End If

        ' The read is tried again only when data came back but the status is "Error", with a 20 ms
        ' pause each time. v starts at 0 and the jump is taken while v <= 3, so there are at most
        ' four reads in all. An empty reply is never retried.
        If g_strErrMessage = "Error" AndAlso sData <> "" Then
            System.Threading.Thread.Sleep(20)
            v = v + 1
            If v <= 3 Then GoTo Retry
        End If

        ReadModuleCommParameters(g_SelectedNode.Text)


        ' The rate is recorded only after ReadModuleCommParameters has run, so it reflects the
        ' module just read.
        g_iPreBaudRate = g_iBaudRate

        If g_strErrMessage = "OK" Then
            'Query DI/DO Signal

            frmMainMDI.Status4.Text = "Polling"
            frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)

        Else  ' Disconnected

            If Not (g_strErrMessage = "OK" AndAlso g_strErrMessage <> "COM" & (g_iCOMPort) & " " & g_strIsDisconnected) Then
                ClearDIDOForTimeout("Disconnected")
            End If

        End If

        ReadCFS(False)
        ReadPODO(False)

        ReadEthernet(False)
        SetIP()

        ReadData(1095, 8, 1)
        ReadData(1255, 4, 2)


        m_flgBypassScanIP = False

        txtSSID.Enabled = g_flgUpdate
        txtPassword.Enabled = g_flgUpdate
        txtID.Enabled = g_flgUpdate
        cboProtocolEthernet.Enabled = g_flgUpdate
        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate
        txtLPort.Enabled = g_flgUpdate
        txtRPort.Enabled = g_flgUpdate

        chkAuto.Enabled = g_flgUpdate
        txtAuto.Enabled = g_flgUpdate
        cmdRestoreEthernet.Enabled = g_flgUpdate
        cmdUpdateEthernet.Enabled = g_flgUpdate

        TimerSearch.Enabled = True

        grpARModules.Text = " " & g_sCaption & " Modbus "


        modAPI.LockWindowUpdate(0)

        Me.Cursor = Cursors.Default
        frmTree.Cursor = Cursors.Default
        g_isTreeProcessing = False
        ' This is set last so that Resize does nothing until loading has finished.
        m_flgLoaded = True


    End Sub

    Private Sub ErrHandle()

        'ex: cant find the module
        g_strErrMessage = g_strTimeout
        ' The DI/DO display is cleared before the timeout message is shown.
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
        Me.Cursor = Cursors.Default
        m_flgExitUpdate = False

    End Sub

    'For DO ON/OFF=================================================================
    Private Sub cmdDO_Click(ByVal Index As Integer)

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim i As Integer
        Dim sData, sDO As String
        Dim sRegStation As String
        Dim sBin As String
        Dim sHex As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sRegStation = ""
        sBin = ""
        sHex = ""

        ' A button tagged "0" sends FF (coil on) and one tagged "1" sends 00 (coil off). These are
        ' the high bytes of the Modbus 05H values FF00 and 0000.
        If cmdDO(Index).Tag = "0" Then
            sBin = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            sBin = "00"
        End If


        'Setup
        If g_flgUpdate = True Then
            ' In update mode the shared g_iStation is set to 0, the broadcast address. It keeps
            ' that value after this click.
            g_iStation = 0   ' Broadcast
        End If

        sHex = sBin & "00"

        'This sub program was designed with several  handle ways, so don't have to change the old structure 
        'just replace the rtn and show the results  '''' *******

        'Main program area----------------------
        On Error Resume Next

        'COM Port check connect or disconnect 
        If g_isEthernetConnected = False Then

            ' With On Error Resume Next active, a failing discard on a closed port is seen only
            ' through Err.Number.
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If

        End If

        If _usingTcp = True Then   '=== TCP ====
            ' The coil address is Index + 16, so outputs 0 to 3 are coils 16 to 19.
            sRegStation = Modbus05H_TCP(g_iStation, Index + 16, sBin)
        Else                      '=== RTU ====
            sRegStation = Modbus05H_RTU(g_iStation, Index + 16, sBin)
        End If

        If g_isEthernetConnected = False Then

            If g_strErrMessage = "COM" & (g_iCOMPort) & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

        End If

        If g_strErrMessage = "OK" And sRegStation <> "" Then

            System.Threading.Thread.Sleep(Delay(g_iBaudRate))

        Else
            'Error handle
            'ex: cant find the module
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, False)
            Exit Sub

        End If


        ' The button changes state only after the device accepted the write. A failed write
        ' returns above and leaves the tag unchanged.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If

        'Caculate the DO Values ========
        sDO = ""
        ' The bits are built from the highest output down, so output 0 is the rightmost bit. If
        ' outputs 3..0 are tagged 0,1,0,1, sDO is "0101".
        For i = m_iDO - 1 To 0 Step -1
            sDO = sDO & cmdDO(i).Tag
        Next i

        sData = "0" & BinToHex(sDO)
        txtDO.Text = "0x" & sData


        Me.Cursor = Cursors.Default

        ' Polling is handed back to the timer once the write is finished.
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True


    End Sub
    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub
    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub
    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    'Comm Fail Safe=================================================================
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub

        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation, "Contoso")
            Exit Sub
        End If

        ' Clicks are ignored without a message while the last status is not OK.
        If g_strErrMessage <> "OK" Then Exit Sub

        ' This only flips the button and its tag. Nothing is written to the device here.
        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If


    End Sub
    Private Sub cmdCommFailSafe0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub

    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgSucess As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        'Main program area----------------------

        On Error Resume Next

        'COM Port check connect or disconnect 
        If g_isEthernetConnected = False Then

            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If

        End If

        ' PODO is read only after CFS has succeeded.
        flgSucess = ReadCFS(True)
        If flgSucess Then
            flgSucess = ReadPODO(True)
        End If


        ' SettingParams runs even after a failed read. The success message is shown only when both
        ' reads succeeded.
        SettingParams(TimerSearch)

        If flgSucess = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")  '"The setting has been saved successfully."

    End Sub

End Class
