' Loads one module's identity and Ethernet settings over Modbus and shows them on the form.
' frm1851_Load picks TCP or RTU from g_isEthernetConnected, builds the control arrays and captions
' on a first load, and sets g_flgUpdate from the tree node text. It then reads the serial number,
' comm parameters, Ethernet block (ReadEthernet) and DI data in that order. After each read the
' code checks g_strErrMessage: "OK" lets it go on, and any other value clears the display or
' removes the node. g_flgUpdate decides which inputs can be edited, and Resize does nothing until
' m_flgLoaded is set at the end of loading.
Option Strict Off
Option Explicit On
Partial Public Class ModuleSettingsForm12
    Inherits Form

''' <summary>
''' Runs both on a first open and on a reload; g_flgReloadFrom skips the one-time wiring so the
''' control arrays and captions are not rebuilt.
''' </summary>
Public Sub frm1851_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim InputData As String
    Dim SerialNum1, SerialNum2, SerialNum3, SerialNum4, SerialNum5, SerialNum6 As String
    Dim tmp As String
    Dim l As Integer
    Dim P As Point

    Me.Cursor = Cursors.WaitCursor
    frmTree.Cursor = Cursors.WaitCursor

    ' Freezes painting of the MDI frame while many controls change; the Finally block releases it
    ' with 0 even if a read throws.
    LockWindowUpdate(CLng(frmMainMDI.Handle))
    Try
    ' These are the top positions before any scrolling. VScrollBar1_ValueChanged offsets from
    ' them, so a reload with the bar moved adds its value back.
    iTop1 = grpARModules.Top + VScrollBar1.Value
    iTop2 = SSTabModule.Top + VScrollBar1.Value
    iTop3 = DiGroup.Top + VScrollBar1.Value

    ' Resets the counter on each load; only an empty serial read over TCP below sets it again.
    g_iDisconnectedCount = 0
    If g_isEthernetConnected Then
        _useTcp = True
        m_sIP = g_arrCOMModule(g_iModuleIndex).sIP
        m_sServerIP = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sServerIP
        m_sPortTx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortTx
        m_sPortRx = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sPortRx
    Else
        _useTcp = False
    End If

    If Not g_flgReloadFrom Then
        Me.MdiParent = frmMainMDI

        P.X = 3
        P.Y = 5
        Me.picModule.Location = P

        ' The DI channel count comes from the selected module's info entry; the pictures and
        ' aliases below always fill 16 slots (indexes 0 to 15).
        _diChannelCount = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).iDICh

        _diPictures(0) = DiZeroPicture
        _diPictures(1) = DiOnePicture
        _diPictures(2) = DiPictureBox2
        _diPictures(3) = DiPictureBox3
        _diPictures(4) = DiPictureBox4
        _diPictures(5) = DiPictureBox5
        _diPictures(6) = DiPictureBox6
        _diPictures(7) = DiPictureBox7
        _diPictures(8) = DiPictureBox8
        _diPictures(9) = DiPictureBox9
        _diPictures(10) = DiPictureBox10
        _diPictures(11) = DiPictureBox11
        _diPictures(12) = DiPictureBox12
        _diPictures(13) = DiPictureBox13
        _diPictures(14) = DiPictureBox14
        _diPictures(15) = DiPictureBox15
        '-----------------------------------------------------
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
        txtDIAlias(8) = txtDI8
        txtDIAlias(9) = txtDI9
        txtDIAlias(10) = txtDI10
        txtDIAlias(11) = txtDI11
        txtDIAlias(12) = txtDI12
        txtDIAlias(13) = txtDI13
        txtDIAlias(14) = txtDI14
        txtDIAlias(15) = txtDI15

        Label111.Text = LoadLangString("1000")   ' "Id :"
        Label110.Text = LoadLangString("1003") ' "Slave ID :"
        Label107.Text = LoadLangString("1004")  ' "Serial Number :"
        Label106.Text = LoadLangString("1005") ' "Version :"
        Label103.Text = LoadLangString("1006") ' "Comm Parameters :"
        Label105.Text = LoadLangString("1007") ' "Last Change Time :"
        Label25.Text = LoadLangString("1008") ' "Read data from module to form automatically every"
        DiGroup.Text = " " & LoadLangString("1021") & " " '"DI Status "

        Label27.Text = LoadLangString("1031")
        '"EtherNet"
        '"WiFi Setting "
        TabEthernet.Text = " " & Replace(LoadLangString("0511"), "WiFi", "Ethernet")
        cmdRestoreEthernet.Text = g_strCmdRestore
        cmdUpdateEthernet.Text = g_strCmdUpdate

        '"General"
        TabAlias.Text = LoadLangString("0221")
        grpDIAlias.Text = " " & LoadLangString("1021") & " " '"DI Status "
        cmdRestoreAlias.Text = g_strCmdRestore
        cmdUpdateAlias.Text = g_strCmdUpdate
        cmdClearAlias.Text = LoadLangString("0077")
        cmdDefaultAlias.Text = LoadLangString("0078")
    End If

    ' A second character of "*" marks an editable node, e.g. "(*)Name" gives g_flgUpdate True;
    ' otherwise, e.g. "(3)Name", the text after the first ")" is taken and editing is off.
    If Mid$(g_SelectedNode.Text, 2, 1) = "*" Then
        tmp = Mid$(g_SelectedNode.Text, 4, Len(g_SelectedNode.Text) - 3)
        g_flgUpdate = True
    Else
        l = InStr(g_SelectedNode.Text, ")")
        tmp = Mid$(g_SelectedNode.Text, l + 1, Len(g_SelectedNode.Text) - l)
        g_flgUpdate = False
    End If

    g_flgQueryDIDO = True

    ' Every alias box and alias button follows the edit flag worked out from the node text.
    For l = 0 To UBound(txtDIAlias)
        txtDIAlias(l).Enabled = g_flgUpdate
    Next l
    cmdClearAlias.Enabled = g_flgUpdate
    cmdDefaultAlias.Enabled = g_flgUpdate
    cmdRestoreAlias.Enabled = g_flgUpdate
    cmdUpdateAlias.Enabled = g_flgUpdate

    If g_isEthernetConnected Then
        frmMainMDI.Status1.Text = g_strConnectType
        frmMainMDI.Status3.Text = "IP : " & m_sServerIP
        IpAddressLink.Visible = True
        IpAddressLink.Text = "http://" & m_sServerIP
    Else
        frmMainMDI.Status1.Text = g_sProtocol
        frmMainMDI.Status3.Text = g_strSettings & " " & g_iBaudRate & "," & g_sSettings
        IpAddressLink.Visible = False
    End If
    frmMainMDI.Status2.Text = g_strStation & " " & g_iStation

    g_flgStopQuerying = False

    InputData = ""
    ' When the key equals that literal no Modbus read is made and a fixed 24-digit string stands
    ' in for the reply.
    If g_sGartatiaKey = "GartatiaKey" Then
        InputData = "000100020003000400050006"
    Else
        If _useTcp Then
            ' Reads 6 holding registers from 214; each register comes back as 4 hex digits, so a
            ' good reply is 24 characters.
            InputData = Modbus03H_TCP(g_iStation, 214, 6, False)
        Else
            InputData = Modbus03H_RTU(g_iStation, 214, 6, False)
        End If
    End If
    ' An empty reply blanks the label, and over TCP also sets the disconnect counter to 10.
    If InputData = "" Then
        Me.lblSerialNumber.Text = InputData
        If _useTcp Then g_iDisconnectedCount = 10
    Else
        ' Splits the reply into six 4-digit groups, e.g. "000100020003000400050006" shows as
        ' "0001-0002-0003-0004-0005-0006".
        SerialNum1 = Mid$(InputData, 1, 4)
        SerialNum2 = Mid$(InputData, 5, 4)
        SerialNum3 = Mid$(InputData, 9, 4)
        SerialNum4 = Mid$(InputData, 13, 4)
        SerialNum5 = Mid$(InputData, 17, 4)
        SerialNum6 = Mid$(InputData, 21, 4)
        lblSerialNumber.Text = SerialNum1 & "-" & SerialNum2 & "-" & SerialNum3 & "-" & SerialNum4 & _
                               "-" & SerialNum5 & "-" & SerialNum6
    End If
    '
    'read the comm param
    '
    ReadModuleCommParameters(g_SelectedNode.Text)
    ' Records the baud rate as it stands after the comm parameters have been read.
    g_iPreBaudRate = g_iBaudRate

    If g_strErrMessage = "OK" Then
        frmMainMDI.Status4.Text = "Polling"
        frmMainMDI.Status4.Image = frmMainMDI.Image16.Images(0)
    Else
        ' Any result other than "OK" reaches this branch, so the DI/DO display is cleared and
        ' marked disconnected.
        If g_strErrMessage <> "OK" OrElse g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ClearDIDOForTimeout("Disconnected")
        End If
    End If

    '===========================================================================================================================================

    ReadEthernet(False)
    SetIP()

    ' Reads 16 values from 1095, the same count as the 16 DI slots wired above.
    ReadData(1095, 16)

    m_flgBypassScanIP = False

    txtSSID.Enabled = g_flgUpdate
    txtPassword.Enabled = g_flgUpdate
    txtID.Enabled = g_flgUpdate
    cboProtocolEthernet.Enabled = g_flgUpdate
    DhcpOption.Enabled = g_flgUpdate
    optUseIP.Enabled = g_flgUpdate
    txtLPort.Enabled = g_flgUpdate
    txtRPort.Enabled = g_flgUpdate
    chkAuto.Enabled = g_flgUpdate
    txtAuto.Enabled = g_flgUpdate
    cmdRestoreEthernet.Enabled = g_flgUpdate
    cmdUpdateEthernet.Enabled = g_flgUpdate

    ' The search timer starts only after all reads and enable states are set.
    TimerSearch.Enabled = True

    grpARModules.Text = " " & g_sCaption & " Modbus "
    Finally
    ' Runs on success or exception, so the cursors and tree busy flag never stay set after a
    ' failed load.
    LockWindowUpdate(0)

    Me.Cursor = Cursors.Default
    frmTree.Cursor = Cursors.Default
    g_isTreeProcessing = False
    End Try

    ' Set outside the Try, so if a read throws, the flag stays False and Resize keeps ignoring
    ' events.
    m_flgLoaded = True
End Sub

''' <summary>
''' Keeps the content picture 8 pixels inside the form and pins the scroll bar 3 pixels from its
''' right edge, full height.
''' </summary>
Private Sub frm1851_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
    If Not m_flgLoaded Then Exit Sub
    picModule.Height = Me.Height - 8
    picModule.Width = Me.Width - 8
    VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
    VScrollBar1.Top = 0
    VScrollBar1.Height = picModule.Height - 3
End Sub

''' <summary>
''' Shifts each group up by the bar value from its unscrolled top, e.g. iTop1 = 40 and Value = 25
''' put grpARModules at 15.
''' </summary>
Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
    grpARModules.Top = iTop1 - VScrollBar1.Value
    SSTabModule.Top = iTop2 - VScrollBar1.Value
    DiGroup.Top = iTop3 - VScrollBar1.Value
End Sub

''' <summary>
''' Timeout path: marks the error as a timeout, clears the DI/DO display, hands the message and
''' TimerSearch to SettingForTimeout, and clears m_flgExitUpdate.
''' </summary>
Private Sub ErrHandle()
    g_strErrMessage = g_strTimeout
    ClearDIDOForTimeout("Disconnected")
    SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
    Me.Cursor = Cursors.Default
    m_flgExitUpdate = False
End Sub

''' <summary>
''' Disconnect path: removes the selected module's nodes from the tree, then shows g_strErrMessage
''' padded with six spaces.
''' </summary>
Private Sub DisconnectedHandle()
    RemoveModuleNodes(g_SelectedNode)
    Me.Cursor = Cursors.Default
    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Fabrikam")
    Me.Cursor = Cursors.Default
    m_flgExitUpdate = False
End Sub

''' <summary>
''' Reads register 212 as the version and decides from it whether the auto-report controls are
''' shown.
''' </summary>
Private Sub ReadVersion(ByRef txtPass As TextBox)
    Dim InputData As String
    Dim aa As String = ""
    Dim bb As String = ""
    Dim cc As Integer
    Dim c As String

    g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadVersion"
    If _useTcp Then
        InputData = Modbus03H_TCP(g_iStation, 212, 1, False)
    Else
        InputData = Modbus03H_RTU(g_iStation, 212, 1, False)
    End If
    ' The four hex digits split into two pairs, e.g. "C322" gives version "C3.22".
    If g_strErrMessage = "OK" AndAlso InputData <> "" Then
        aa = Mid$(InputData, 1, 2)
        bb = Mid$(InputData, 3, 2)
        g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = aa & "." & bb
        ' The first character is compared as a character code (67 is "C") and the second as a
        ' digit.
        c = Mid$(InputData, 1, 1)
        cc = CInt(Mid$(InputData, 2, 1))
        ' Auto-report needs a version above "C3.21": any first character above "C", or "C" with a
        ' second digit above 3, or "C3" with a minor part of 22 or more.
        If Asc(c) < 67 Then
            m_flgAuto = False
        ElseIf Asc(c) = 67 Then
            If cc < 3 Then
                m_flgAuto = False
            ElseIf cc = 3 Then
                If Val(bb) >= 22 Then
                    m_flgAuto = True
                Else
                    m_flgAuto = False
                End If
            ElseIf cc > 3 Then
                m_flgAuto = True
            End If
        ElseIf Asc(c) > 67 Then
            m_flgAuto = True
        End If
        lblAuto.Visible = m_flgAuto
        chkAuto.Visible = m_flgAuto
        txtAuto.Visible = m_flgAuto
        lblAutoSec.Visible = m_flgAuto
    Else
        ' Only a COM-port disconnect on a serial link triggers ComIsDisconnected; other failures
        ' leave the controls as they were.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If Not g_isEthernetConnected Then
                ComIsDisconnected()
            End If
        End If
    End If

    ' Runs even when the read failed, so the box then shows the version stored earlier in the
    ' module info.
    txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
End Sub

''' <summary>
''' Re-reads the Ethernet settings on request and confirms success with a message.
''' </summary>
Private Sub cmdRestoreEthernet_Click(sender As Object, e As System.EventArgs) Handles cmdRestoreEthernet.Click
    Dim ReturnValue As Boolean

    m_flgBypassScanIP = False

    ' A False result from the pre-handle helper cancels the click before any port access.
    If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

    ' With Resume Next, an error from discarding the serial buffers is taken as a disconnected COM
    ' port.
    On Error Resume Next
    If Not (g_isEthernetConnected) Then
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If (Err.Number > 0) Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
    End If
    ReturnValue = ReadEthernet(True)
    If Err.Number <> 0 Then MsgBox(Err.Description & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Fabrikam")

    ' SettingParams runs whether the read worked or not; only the success message depends on the
    ' result.
    SettingParams(TimerSearch)
    If Not ReturnValue Then Exit Sub

    MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Fabrikam")
End Sub

''' <summary>
''' Returns True only when both the 24-register settings block and the auto-report register were
''' read and shown; with flgAlarm True, failures also show a message box.
''' </summary>
Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
    Dim tmpHexStr, tmp, tmpHexStrH, tmpHexStr0, tmpHexStr1, tmpHexStr2 As String
    Dim tmpHexStrMAdH, tmpHexStrMAdL, tmpHexStr3, tmpHexStr4, tmpHexStr5 As String
    Dim k, Auto As Integer

    ' Exit Function leaves the result False and the fields unchanged.
    If g_sGartatiaKey = "GartatiaKey" Then Exit Function

    ' A failure from an earlier read stops this one before any Modbus traffic.
    If g_strErrMessage <> "OK" Then Return False

    tmpHexStrMAdH = "" : tmpHexStr0 = "" : tmpHexStr1 = "" : tmpHexStr2 = "" : tmpHexStrMAdL = ""

    ' The three 32-register reads from 402 are chained, so each starts only if the one before it
    ' returned data.
    If _useTcp Then
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet1"
        tmpHexStr0 = Modbus03H_TCP(g_iStation, 402, 32, False)      'read SSID
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet2"
        If tmpHexStr0 <> "" Then tmpHexStr1 = Modbus03H_TCP(g_iStation, 434, 32, False)
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet3"
        If tmpHexStr1 <> "" Then tmpHexStr2 = Modbus03H_TCP(g_iStation, 466, 32, False)
        tmpHexStrMAdL = tmpHexStr1 + tmpHexStr2
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet4"
        ' Reads 24 registers from 499 (96 hex characters): IP, mask and gateway (4 each), server
        ' ID, local port, a skipped word, DHCP flag, protocol, another word, then 6 MAC registers.
        tmpHexStrMAdH = Modbus03H_TCP(g_iStation, 499, 24, False)
    Else
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet1"
        tmpHexStr0 = Modbus03H_RTU(g_iStation, 402, 32, False)
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet2"
        If tmpHexStr0 <> "" Then tmpHexStr1 = Modbus03H_RTU(g_iStation, 434, 32, False)
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet3"
        If tmpHexStr1 <> "" Then tmpHexStr2 = Modbus03H_RTU(g_iStation, 466, 32, False)
        tmpHexStrMAdL = tmpHexStr1 + tmpHexStr2
        g_sLog = Mid$(grpARModules.Text, 2, 4) & "ReadEthernet4"
        tmpHexStrMAdH = Modbus03H_RTU(g_iStation, 499, 24, False)
    End If
    ' A COM disconnect removes the module from the tree instead of clearing the display.
    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
        RemoveModuleNodes(g_SelectedNode)
        Return False
    End If

    ' Decoding needs only the SSID read and the 24-register block; the block being empty counts as
    ' a failure.
    If g_strErrMessage <> "OK" OrElse tmpHexStrMAdH = "" Then
        ClearDIDOForTimeout(g_strErrMessage)
        If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Fabrikam")
        Return False
    End If

    'SSID
    tmp = ""
    ' One register per character, up to 32, stopping at the first "0000", e.g. "0041" then "0042"
    ' then "0000" gives "AB".
    For k = 0 To 31
        tmpHexStr = Mid(tmpHexStr0, k * 4 + 1, 4)
        If tmpHexStr = "0000" Then Exit For
        tmp = tmp & Chr(Val("&H" & tmpHexStr))
    Next k

    txtSSID.Text = tmp
    '-------------------------------------------------------------------------------
    'IP
    tmpHexStr = Mid(tmpHexStrMAdH, 1, 16)
    ' Each octet sits in its own register, e.g. "00C0" becomes 192.
    tmpHexStrH = Mid(tmpHexStr, 1, 4)
    tmpHexStr1 = Mid(tmpHexStr, 5, 4)
    tmpHexStr2 = Mid(tmpHexStr, 9, 4)
    tmpHexStr3 = Mid(tmpHexStr, 13, 4)

    txtIP1.Text = Val("&H" & tmpHexStrH)
    txtIP2.Text = Val("&H" & tmpHexStr1)
    txtIP3.Text = Val("&H" & tmpHexStr2)
    txtIP4.Text = Val("&H" & tmpHexStr3)
    '-------------------------------------------------------------------------------
    'Mask
    tmpHexStr = Mid(tmpHexStrMAdH, 17, 16)
    tmpHexStrH = Mid(tmpHexStr, 1, 4)
    tmpHexStr1 = Mid(tmpHexStr, 5, 4)
    tmpHexStr2 = Mid(tmpHexStr, 9, 4)
    tmpHexStr3 = Mid(tmpHexStr, 13, 4)

    txtMask1.Text = Val("&H" & tmpHexStrH)
    txtMask2.Text = Val("&H" & tmpHexStr1)
    txtMask3.Text = Val("&H" & tmpHexStr2)
    txtMask4.Text = Val("&H" & tmpHexStr3)
    '-------------------------------------------------------------------------------
    'GateWay
    tmpHexStr = Mid(tmpHexStrMAdH, 33, 16)
    tmpHexStrH = Mid(tmpHexStr, 1, 4)
    tmpHexStr1 = Mid(tmpHexStr, 5, 4)
    tmpHexStr2 = Mid(tmpHexStr, 9, 4)
    tmpHexStr3 = Mid(tmpHexStr, 13, 4)

    txtGway1.Text = Val("&H" & tmpHexStrH)
    txtGway2.Text = Val("&H" & tmpHexStr1)
    txtGway3.Text = Val("&H" & tmpHexStr2)
    txtGway4.Text = Val("&H" & tmpHexStr3)
    '-------------------------------------------------------------------------------
    'Server ID
    tmpHexStr = Mid(tmpHexStrMAdH, 49, 4)
    ' Server ID is register 511 (characters 49 to 52).
    txtID.Text = Val("&H" & tmpHexStr)
    '-------------------------------------------------------------------------------
    'Local Port
    tmpHexStr = Mid(tmpHexStrMAdH, 53, 4)
    ' Local port is register 512; characters 57 to 60 (register 513) are not decoded.
    txtLPort.Text = CInt(GetHexValue(tmpHexStr))
    '-------------------------------------------------------------------------------
    'DHCP/IP
    tmpHexStr = Mid(tmpHexStrMAdH, 61, 4)

    ' "0001" selects the fixed-IP option and "0000" selects DHCP; any other value leaves both
    ' buttons as they were before SetIP runs.
    Select Case tmpHexStr
        Case "0001"
            DhcpOption.Checked = False : optUseIP.Checked = True
        Case "0000"
            DhcpOption.Checked = True : optUseIP.Checked = False
    End Select
    SetIP()
    DhcpOption.Enabled = g_flgUpdate
    optUseIP.Enabled = g_flgUpdate
    '-------------------------------------------------------------------------------
    'protocol
    tmpHexStr = Mid(tmpHexStrMAdH, 65, 4)
    ' Val reads the four digits as decimal, so "0001" picks item 1 of the protocol list.
    cboProtocolEthernet.Text = cboProtocolEthernet.Items(Val(tmpHexStr))

    tmpHexStr = Mid(tmpHexStrMAdH, 69, 4)
    '-------------------------------------------------------------------------------
    'MAC
    tmpHexStr = Mid(tmpHexStrMAdH, 73, 24)
    ' Each of the six MAC registers gives only its low byte, e.g. "00A4" gives "A4", and the bytes
    ' are joined with dashes.
    tmpHexStrH = Mid(tmpHexStr, 1, 4)
    tmpHexStrH = Mid(tmpHexStrH, 3, 2)
    tmpHexStr1 = Mid(tmpHexStr, 5, 4)
    tmpHexStr1 = Mid(tmpHexStr1, 3, 2)
    tmpHexStr2 = Mid(tmpHexStr, 9, 4)
    tmpHexStr2 = Mid(tmpHexStr2, 3, 2)
    tmpHexStr3 = Mid(tmpHexStr, 13, 4)
    tmpHexStr3 = Mid(tmpHexStr3, 3, 2)
    tmpHexStr4 = Mid(tmpHexStr, 17, 4)
    tmpHexStr4 = Mid(tmpHexStr4, 3, 2)
    tmpHexStr5 = Mid(tmpHexStr, 21, 4)
    tmpHexStr5 = Mid(tmpHexStr5, 3, 2)

    txtMAC.Text = tmpHexStrH & "-" & tmpHexStr1 & _
                  "-" & tmpHexStr2 & "-" & tmpHexStr3 & _
                  "-" & tmpHexStr4 & "-" & tmpHexStr5
    '-------------------------------------------------------------------------------
    'Auto report
    If _useTcp Then
        ' The auto-report interval is the single register 523, read on its own after the block.
        tmp = Modbus03H_TCP(g_iStation, 523, 1, False)
    Else
        tmp = Modbus03H_RTU(g_iStation, 523, 1, False)
    End If
    If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
        RemoveModuleNodes(g_SelectedNode)
        Return False
    End If
    If g_strErrMessage <> "OK" OrElse tmp = "" Then
        ClearDIDOForTimeout(g_strErrMessage)
        If flgAlarm Then MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Fabrikam")
        Return False
    End If

    ' The register is divided by 100 and the result rounded into an Integer, e.g. "0BB8" (3000)
    ' gives 30.
    Auto = CInt("&H" & tmp)
    Auto = Auto / 100

    ' Only 30 to 600 counts as auto-report on; any other value, 0 included, unchecks the box and
    ' shows dashes.
    If Auto < 30 OrElse Auto > 600 Then
        chkAuto.Checked = False
        txtAuto.Text = "- - - -"
        txtAuto.Enabled = False
    Else
        chkAuto.Checked = True
        txtAuto.Text = Auto
        txtAuto.Enabled = True
    End If
    ' Records the text just shown, dashes included.
    m_sPreAuto = txtAuto.Text
    '-------------------------------------------------------------------------------
    Return True
End Function

End Class
