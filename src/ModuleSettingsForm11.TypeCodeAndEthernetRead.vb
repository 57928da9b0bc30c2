' Lays out a scrollable module settings form, and reads and writes a module's analog input type
' codes and Ethernet settings over Modbus, using TCP or RTU as _useTcp selects. Each read returns
' a hex string with four characters per register. The code slices that string with Mid and loads
' the pieces into the form's controls. Status travels through the shared g_strErrMessage: each
' read needs it to be "OK" before it starts, and checks it again after each transfer. A COM
' disconnect removes the module's tree nodes, and other failures go down the timeout path, which
' clears the display and reports.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class ModuleSettingsForm11
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Resizing is ignored until m_flgLoaded is set. After that, the picture box fills the form
	''' less 8 pixels, and the scrollbar is pinned 3 pixels inside its right edge at full height.
	''' </summary>
	Private Sub frm1819_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If m_flgLoaded = False Then Exit Sub
        picModule.Height = Me.Height - 8
        picModule.Width = Me.Width - 8
        VScrollBar1.Left = picModule.Width - VScrollBar1.Width - 3
        VScrollBar1.Top = 0
        VScrollBar1.Height = picModule.Height - 3

    End Sub
	
	''' <summary>
	''' Scrolling moves each of the four panels up from its saved top (iTop1, iTop2, iTop4, iTop6)
	''' by the scrollbar value. For example, with iTop1 = 10 and a value of 50, grpARModules sits at
	''' -40.
	''' </summary>
	Private Sub VScrollBar1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VScrollBar1.ValueChanged
		grpARModules.Top = iTop1 - VScrollBar1.Value
		SSTabModule.Top = iTop2 - VScrollBar1.Value
		grpBurnoutSignal.Top = iTop4 - VScrollBar1.Value
		SSTabAnalog.Top = iTop6 - VScrollBar1.Value
	End Sub
	
	''' <summary>
	''' Shared timeout path: it replaces the status with the timeout text, clears the display as
	''' disconnected, reports through SettingForTimeout, restores the cursor and clears
	''' m_flgExitUpdate.
	''' </summary>
	Private Sub ErrHandle()
		g_strErrMessage = g_strTimeout
		Call ClearDIDOForTimeout("Disconnected")
		Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
		Me.Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
	End Sub
	
	''' <summary>
	''' Reads one register at address 212 and treats its four characters as a version text. The
	''' first two characters form the main part and the last two the sub part, so "C322" is stored
	''' as "C3.22".
	''' </summary>
	Private Sub ReadVersion(ByRef txtPass As System.Windows.Forms.TextBox)
        Dim sData As String
        Dim sMain As String = ""
        Dim sSub As String = ""
        Dim sChar As String
        Dim iVerTotal As Integer

        ' The log tag is four characters of the group box caption starting at position 2, followed
        ' by the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"

        If _useTcp = True Then
            sData = Modbus03H_TCP(g_iStation, 212, 1, False)
        Else
            sData = Modbus03H_RTU(g_iStation, 212, 1, False)
        End If

        If g_strErrMessage = "OK" And sData <> "" Then
            sMain = Mid(sData, 1, 2)
            sSub = Mid(sData, 3, 2)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sMain & "." & sSub

            ' Auto support depends on the first character compared with 'C' (&H43), then on the
            ' second character as a digit, then on the sub part. Traces: "B9xx" is off, "D0xx" is
            ' on, "C2xx" is off, "C4xx" is on, "C322" is on (22 >= 22) and "C321" is off.
            sChar = Mid(sData, 1, 1)
            iVerTotal = Mid(sData, 2, 1)
            If Asc(sChar) < &H43 Then   'C
                m_flgAuto = False
            ElseIf Asc(sChar) = &H43 Then
                If iVerTotal < 3 Then
                    m_flgAuto = False
                ElseIf iVerTotal = 3 Then
                    If Val(sSub) >= 22 Then
                        m_flgAuto = True
                    Else
                        m_flgAuto = False
                    End If
                ElseIf iVerTotal > 3 Then
                    m_flgAuto = True
                End If
            ElseIf Asc(sChar) > &H43 Then
                m_flgAuto = True
            End If

            ' The four auto-refresh controls are shown only for versions that support the feature.
            lblAuto.Visible = m_flgAuto
            chkAuto.Visible = m_flgAuto
            txtAuto.Visible = m_flgAuto
            lblAutoSec.Visible = m_flgAuto

        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If g_isEthernetConnected = False Then
                Call ComIsDisconnected()
            End If
        End If

        ' This runs on success and failure alike, so after a failed read the box shows whatever
        ' version was stored earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub
	
	''' <summary>
	''' Re-reads the input type codes with alarms on. SettingParams runs whether or not the read
	''' worked, but the success message appears only when it did.
	''' </summary>
	Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' On Error Resume Next turns a failure while flushing a closed serial port into a nonzero
        ' Err.Number. The check below tests that value and treats it as a COM disconnect.
        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        If ReadAIType(True) = False Then
            Call SettingParams(TimerSearch)
            Exit Sub
        End If
        Call SettingParams(TimerSearch)

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Device Utility")
	End Sub
	
	''' <summary>
	''' Writes the selected input types back to the module. The write proceeds only when the
	''' pre-handle check passes and the form is in init mode.
	''' </summary>
	Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
        Dim iDelay As Integer
        Dim iAddr As Integer
        Dim sData As String = ""
        Dim sResp As String = ""
        Dim sRespArr() As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        If IsInitMode() = False Then Exit Sub

        ReDim sRespArr(10)
        iDelay = Delay(g_iBaudRate)
        If iDelay < 10 Then iDelay = 10

        On Error Resume Next
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Builds one four-hex-character code per channel, in channel order. For example, "4~20
        ' mA", "K …" and "1K …" give "000000030014". Several tests match only the first one to six
        ' characters, so any text starting with J, K, E, R, S or B takes that letter's code. Text
        ' matching no pattern adds nothing, so the codes of later channels move up by four
        ' characters.
        For iAddr = 0 To UBound(cboInputCode)
            If cboInputCode(iAddr).Text = "4~20 mA" Then
                sData = sData & "0000"
            ElseIf cboInputCode(iAddr).Text = "0~20 mA" Then
                sData = sData & "0001"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "J" Then
                sData = sData & "0002"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "K" Then
                sData = sData & "0003"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 3) = "T (" Then
                sData = sData & "0004"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "E" Then
                sData = sData & "0005"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "R" Then
                sData = sData & "0006"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "S" Then
                sData = sData & "0007"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 1) = "B" Then
                sData = sData & "0008"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 5) = "10K-2" Then
                sData = sData & "0009"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 5) = "10K-3" Then
                sData = sData & "000A"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "6.8K" Then
                sData = sData & "000B"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "4.7K" Then
                sData = sData & "000C"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "3.3K" Then
                sData = sData & "000D"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 2) = "3K" Then
                sData = sData & "000E"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "2.7K" Then
                sData = sData & "000F"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 6) = "2.252K" Then
                sData = sData & "0010"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "2.1K" Then
                sData = sData & "0011"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 2) = "2K" Then
                sData = sData & "0012"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 4) = "1.5K" Then
                sData = sData & "0013"
            ElseIf Mid(cboInputCode(iAddr).Text, 1, 2) = "1K" Then
                sData = sData & "0014"
            End If
            ' The grid's unit is updated for every channel, whatever code was chosen.
            Call ChangeGridAIUnit(iAddr)
        Next iAddr

        ' Writes 8 registers starting at address 64. This is the same block ReadAIType reads, so a
        ' write followed by a restore round-trips the codes. The count stays at 8 whatever the
        ' size of cboInputCode.
        If _useTcp = True Then
            sResp = Modbus10H_TCP(g_iStation, _
                                  CStr(64), _
                                  8, _
                                  sData)
        Else
            sResp = Modbus10H_RTU(g_iStation, _
                                  CStr(64), _
                                  8, _
                                  sData)
        End If

        ' There are three outcomes: a COM disconnect drops the module's nodes, a failed status or
        ' empty reply goes to the timeout report, and anything else shows the update-success
        ' message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Or sResp = "" Then
            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        Else
            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
        End If
	End Sub
	
    ''' <summary>
    ''' Loads each channel's input type from 8 registers at address 64. It returns False without
    ''' reading if an earlier step has already left a non-"OK" status.
    ''' </summary>
    Private Function ReadAIType(ByVal flgAlarm As Boolean) As Boolean
        ' When g_sGartatiaKey equals this literal, the function exits before reading and returns
        ' the default False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            ReadAIType = False
            Exit Function
        End If

        Dim sData As String = ""
        Dim iAddr, iQty As Integer
        Dim iMax, iLoopAddr As Integer
        Dim sHex As String

        iAddr = 64
        iQty = 8
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"
        If _useTcp = True Then
            sData = Modbus03H_TCP(g_iStation, iAddr, iQty, False)
        Else
            sData = Modbus03H_RTU(g_iStation, iAddr, iQty, False)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadAIType = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sData = "" Then
            ' On failure the display is cleared. A message box appears only when flgAlarm is set,
            ' which lets callers read quietly.
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Device Utility")
            End If
            ReadAIType = False
            Exit Function
        End If

        ' Each register's hex value becomes the combo's item index. For example, "000A" selects
        ' item 10, and the Text line then copies that item's caption. This reverses the update
        ' mapping as long as the item order follows the codes.
        iMax = UBound(cboInputCode)
        For iLoopAddr = 0 To iMax
            sHex = Mid(sData, iLoopAddr * 4 + 1, 4)
            cboInputCode(iLoopAddr).SelectedIndex = Val("&H" & sHex)
            cboInputCode(iLoopAddr).Text = cboInputCode(iLoopAddr).Items(cboInputCode(iLoopAddr).SelectedIndex)
        Next iLoopAddr

        ReadAIType = True
    End Function
	
	''' <summary>
	''' m_flgBypassScanIP is cleared before the pre-handle check, so it stays cleared even when the
	''' button is rejected.
	''' </summary>
	Private Sub cmdRestoreEthernet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreEthernet.Click
        m_flgBypassScanIP = False

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If

        If ReadEthernet(True) = False Then
            Call SettingParams(TimerSearch)
            Exit Sub
        End If
        Call SettingParams(TimerSearch)

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Device Utility")
	End Sub
	
    ''' <summary>
    ''' Reads the Ethernet configuration in several blocks. It reads the SSID registers at 402, then
    ''' the blocks at 434 and 466 (each only if the previous reply was non-empty), then 24 registers
    ''' of settings at 499, then the auto interval at 523. Like ReadAIType, it returns False on a
    ''' prior error or the key literal.
    ''' </summary>
    Private Function ReadEthernet(ByVal flgAlarm As Boolean) As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            ReadEthernet = False
            Exit Function
        End If

        Dim sData As String = ""
        Dim sHSD As String = ""
        Dim sLSD As String = ""
        Dim sHSDData As String = ""
        Dim sDataAndHSD As String = ""
        Dim sTemp As String = ""
        Dim sMainVer As String
        Dim sMAC1, sMAC2 As String
        Dim iData As Integer
        Dim sSSID As String = ""
        Dim iLoopAddr As Integer

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet1"

        If _useTcp = True Then
            sHSD = Modbus03H_TCP(g_iStation, 402, 32, False)
        Else
            sHSD = Modbus03H_RTU(g_iStation, 402, 32, False)
        End If

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet2"

        If sHSD <> "" Then
            If _useTcp = True Then
                sLSD = Modbus03H_TCP(g_iStation, 434, 32, False)
            Else
                sLSD = Modbus03H_RTU(g_iStation, 434, 32, False)
            End If
        End If

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet3"

        If sLSD <> "" Then
            If _useTcp = True Then
                sHSDData = Modbus03H_TCP(g_iStation, 466, 32, False)
            Else
                sHSDData = Modbus03H_RTU(g_iStation, 466, 32, False)
            End If
        End If

        sDataAndHSD = sLSD & sHSDData

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadEthernet4"

        If _useTcp = True Then
            sData = Modbus03H_TCP(g_iStation, 499, 24, False)
        Else
            sData = Modbus03H_RTU(g_iStation, 499, 24, False)
        End If


        ' Status is checked only after the 499 read, so an empty reply from the earlier blocks
        ' just leaves those strings empty.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadEthernet = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sData = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Device Utility")
            End If
            ReadEthernet = False
            Exit Function
        End If

        'SSID
        sHSDData = ""
        ' Each SSID register holds one character code, and reading stops at the first "0000". For
        ' example, "0041", "0042", "0000" gives "AB".
        For iLoopAddr = 0 To 31
            sLSD = Mid(sHSD, (iLoopAddr * 4) + 1, 4)
            If sLSD = "0000" Then Exit For
            sHSDData = sHSDData & Chr(Val("&H" & sLSD))
        Next

        txtSSID.Text = sHSDData


        '1. IP Address
        sHSDData = Mid(sData, 1, 16)
        ' Each address octet takes a whole register. For example, "00C0" becomes 192. The mask and
        ' gateway below use the same layout at character offsets 17 and 33.
        sHSD = Mid(sHSDData, 1, 4)
        sLSD = Mid(sHSDData, 5, 4)
        sSSID = Mid(sHSDData, 9, 4)
        sMainVer = Mid(sHSDData, 13, 4)
        txtIP1.Text = Val("&H" & sHSD)
        txtIP2.Text = Val("&H" & sLSD)
        txtIP3.Text = Val("&H" & sSSID)
        txtIP4.Text = Val("&H" & sMainVer)

        '2. Subnet mask
        sHSDData = Mid(sData, 17, 16)
        sHSD = Mid(sHSDData, 1, 4)
        sLSD = Mid(sHSDData, 5, 4)
        sSSID = Mid(sHSDData, 9, 4)
        sMainVer = Mid(sHSDData, 13, 4)
        txtMask1.Text = Val("&H" & sHSD)
        txtMask2.Text = Val("&H" & sLSD)
        txtMask3.Text = Val("&H" & sSSID)
        txtMask4.Text = Val("&H" & sMainVer)

        '3. Default Gateway
        sHSDData = Mid(sData, 33, 16)
        sHSD = Mid(sHSDData, 1, 4)
        sLSD = Mid(sHSDData, 5, 4)
        sSSID = Mid(sHSDData, 9, 4)
        sMainVer = Mid(sHSDData, 13, 4)
        txtGway1.Text = Val("&H" & sHSD)
        txtGway2.Text = Val("&H" & sLSD)
        txtGway3.Text = Val("&H" & sSSID)
        txtGway4.Text = Val("&H" & sMainVer)

        'ID
        sHSDData = Mid(sData, 49, 4)
        txtID.Text = Val("&H" & sHSDData)

        'Socket
        sHSDData = Mid(sData, 53, 4)
        ' The local port is converted through GetHexValue rather than Val.
        txtLPort.Text = CInt(GetHexValue(sHSDData))

        '設定使用 IP 或 DHCP
        sHSDData = Mid(sData, 61, 4)
        sTemp = sHSDData
        Select Case sTemp
            Case "0001"
                optDHCP.Checked = False
                optUseIP.Checked = True
            Case "0000"
                optDHCP.Checked = True
                optUseIP.Checked = False
        End Select

        ' SetIP runs after the options are set, and the options are enabled only while g_flgUpdate
        ' is true.
        Call SetIP()

        optDHCP.Enabled = g_flgUpdate
        optUseIP.Enabled = g_flgUpdate

        'Protocol Format
        sHSDData = Mid(sData, 65, 4)
        ' Val is called without "&H" here, so the text parses as decimal. For example, "0001"
        ' indexes item 1.
        cboProtocolEthernet.Text = cboProtocolEthernet.Items(Val(sHSDData))

        'reserved1
        sHSDData = Mid(sData, 69, 4)

        'MAC Address
        sHSDData = Mid(sData, 73, 24)
        ' The MAC spans six registers. Only the low byte (characters 3 and 4) of each is kept, so
        ' "00AB" contributes "AB" to the dashed address.
        sHSD = Mid(sHSDData, 1, 4)
        sLSD = Mid(sHSDData, 5, 4)
        sSSID = Mid(sHSDData, 9, 4)
        sMainVer = Mid(sHSDData, 13, 4)
        sMAC1 = Mid(sHSDData, 17, 4)
        sMAC2 = Mid(sHSDData, 21, 4)
        sHSD = Mid(sHSD, 3, 2)
        sLSD = Mid(sLSD, 3, 2)
        sSSID = Mid(sSSID, 3, 2)
        sMainVer = Mid(sMainVer, 3, 2)
        sMAC1 = Mid(sMAC1, 3, 2)
        sMAC2 = Mid(sMAC2, 3, 2)
        txtMAC.Text = sHSD & "-" & sLSD & "-" & sSSID & "-" & sMainVer & "-" & sMAC1 & "-" & sMAC2

        'Auto
        If _useTcp = True Then
            sData = Modbus03H_TCP(g_iStation, 523, 1, False)
        Else
            sData = Modbus03H_RTU(g_iStation, 523, 1, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadEthernet = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or sData = "" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Device Utility")
            End If
            ReadEthernet = False
            Exit Function
        End If

        ' The auto register is converted from hex and divided by 100 into an Integer, which
        ' rounds. For example, "0BB8" = 3000 gives 30, which is in range. Results below 30 or
        ' above 600 turn auto off and show a placeholder.
        iData = CInt("&H" & sData)
        iData = iData / 100
        If iData < 30 OrElse iData > 600 Then
            chkAuto.Checked = False
            txtAuto.Text = "- - - -"
            txtAuto.Enabled = False
        Else
            chkAuto.Checked = True
            txtAuto.Text = CStr(iData)
            txtAuto.Enabled = True
        End If

        ' The text shown, placeholder included, is stored in m_sPreAuto.
        m_sPreAuto = txtAuto.Text

        ReadEthernet = True
    End Function
	
End Class
