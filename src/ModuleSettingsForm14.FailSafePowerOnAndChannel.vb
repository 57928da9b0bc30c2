' Reads and writes a module's settings over Modbus: the fail-safe output pattern and its timeout,
' the power-on output pattern, the channel/motor mode, and the firmware version. The Tag of each
' output button ("0" or "1") holds that output's state. The Read functions fill the tags from
' coils, the click handlers flip them, and the Update handlers pack them into a coil bitmask and
' send it. After each write, the reply is compared with the expected echo: a disconnected-port
' message removes the module node, and any other mismatch goes to timeout handling. The Restore
' handlers clear the serial buffers, read the device again, then call SettingParams.
Partial Public Class ModuleSettingsForm14
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the fail-safe output pattern to coils from 0x30 and then the timeout to register
    ''' 0x40, in that order. If the coil write fails, the method exits before the timeout is sent.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(sender As Object, e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim sDOValue As String
        Dim sLastDOSlot As String
        Dim sDoSetting() As String
        Dim str_rsp As String
        Dim str_req As String
        Dim sBin As String
        Dim iSec As Integer
        Dim i_idx As Integer
            
        'if command button can't preform then exit
        If CommandButtonPreHandle(TimerSearch) = True Then
        Else
            Exit Sub
        End If
        
        ' Each validation exit sets the cursor back to default and enables TimerSearch itself,
        ' because no Modbus helper has run yet.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
            
        If IsNumeric(txtTimeoutCFS.Text) = False Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        Else
            ' The upper bound 6553.5 is 65535 tenths, the largest value a 16-bit register can hold
            ' once the timeout is scaled by 10 below.
            If CSng(txtTimeoutCFS.Text) < 0 Or CSng(txtTimeoutCFS.Text) > 6553.5 Then
                txtTimeoutCFS.Focus()
                MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation, "Contoso")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        End If
            
        sLastDOSlot = ""
        sDOValue = ""
            
        ReDim sDoSetting(10)
        ' On Error Resume Next stays in force for the rest of the method. A failure in the buffer
        ' discards therefore shows up only through Err.Number, which is then reported as a
        ' disconnected COM port.
        On Error Resume Next
        'reset port
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
            
        sBin = ""
        i_idx = 0
        ' Each tag is prepended, so button 0 ends up as the rightmost (lowest) bit. For example,
        ' tags "1","0" for two outputs give "01". A tag that is neither "0" nor "1" adds no digit
        ' and shifts the later bits.
        For iSec = 0 To DoIndex - 1
            If cmdCommFailSafe(iSec).Tag = "0" Then
                sDOValue = "0" & sDOValue
            ElseIf cmdCommFailSafe(iSec).Tag = "1" Then
                sDOValue = "1" & sDOValue
            End If
        Next
            
        ' i_idx is always 1 at this point, so the Mod 2 test always passes and slot 2 is set to
        ' "0".
        i_idx = i_idx + 1
        sDoSetting(i_idx) = BinToHex("00" & sDOValue)
            
        If i_idx Mod 2 = 1 Then
            sDoSetting(i_idx + 1) = "0"
        End If
        ' The mask is sDoSetting(2) & sDoSetting(1), which is "0" followed by the hex from
        ' BinToHex. This is the data passed to the multiple-coil write.
        sLastDOSlot = sDoSetting(2) & sDoSetting(1)
            
        ' Writes go through the RTU helper with station argument 0, whatever g_sProtocol is set
        ' to.
        str_rsp = Modbus0FH_RTU(0, &H30S, DoIndex, sLastDOSlot)
            
        ' The expected reply is the start address and the coil count as four hex digits each. With
        ' DoIndex = 2 this is "0030" & "0002" = "00300002".
        str_req = Strings.Right("000" & Hex(&H30S), 4) & Strings.Right("000" & Hex(DoIndex), 4)
        ' The disconnected check comes first because a disconnected port leaves str_rsp unusable.
        ' Any other mismatch, including a timeout, is handed to SettingForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf str_rsp <> str_req Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
            
        ' The timeout is sent in tenths of a second. CInt rounds to the nearest whole number, so
        ' 12.3 becomes 123 and 1.26 becomes 13.
        iSec = CInt(CSng(txtTimeoutCFS.Text) * 10)
        sDOValue = CStr(iSec)
            
        ' The expected echo is the value as four hex digits. For example, "123" gives Hex 7B,
        ' padded to "007B".
        str_req = Strings.Right("000" & Hex(sDOValue), 4)
        str_rsp = Modbus06H_RTU(0, &H40S, sDOValue)
            
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf str_rsp <> str_req Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        Else
            ' Converts the echoed hex back to decimal text. For example, "007B" becomes "123",
            ' integer division gives 12, and the last character "3" becomes the tenths digit, so
            ' the box shows "12.3" using the locale separator.
            str_rsp = CInt("&H" & str_rsp)
            iSec = CInt(str_rsp)
            iSec = iSec \ 10
            txtTimeoutCFS.Text = CStr(iSec) & g_sDecimalSeparator & Strings.Right(str_rsp, 1)
            SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly, TimerSearch)
        End If
    End Sub
        
    ''' <summary>
    ''' Reads one register at 0xD4 with RTU or ASCII, depending on g_sProtocol. The first two reply
    ''' characters become the main version and the next two the sub version, so "0105" is stored as
    ''' "01.05".
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim str_res As String
            
        Dim main_ver As String
        Dim sub_ver As String
        main_ver = ""
        sub_ver = ""
            
        If g_sProtocol = "RTU" Then
            str_res = Modbus03H_RTU(g_iStation, &HD4S, 1, False)
        Else
            str_res = Modbus03H_ASCII(g_iStation, &HD4S, 1, False)
        End If
            
        ' The module info is updated only on a successful, non-empty reply. A disconnected port
        ' calls ComIsDisconnected. Any other error leaves the stored version unchanged.
        If g_strErrMessage = "OK" And str_res <> "" Then
            main_ver = Mid(str_res, 1, 2)
            sub_ver = Mid(str_res, 3, 2)
                
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = main_ver & "." & sub_ver
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If
        ' The text box is filled on every path, so after a failed read it shows whatever version
        ' was stored earlier.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub
        
        
    ''' <summary>
    ''' Loads the fail-safe button states from coils at 0x30 and the timeout from register 0x40.
    ''' Returns False if either read fails. When flgAlarm is True, it also clears the I/O display
    ''' and shows the error.
    ''' </summary>
    Private Function ReadCFS(flgAlarm As Boolean) As Boolean
        Dim t_strRtn As String
        Dim t_sDoSetting() As String
        Dim str As String
        Dim valueBin As String
        Dim dBin As String
        Dim sData As String
        Dim sqData As String
            
        Dim r As Integer
        Dim c As Integer
        Dim sec As Integer
            
        ' Both guards return False before any traffic, so a caller cannot tell them apart from a
        ' failed read.
        If g_sGartatiaKey = "GartatiaKey" Then
            ReadCFS = False
            Exit Function
        End If
            
        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If
            
        sData = ""
        ReDim t_sDoSetting(DoIndex - 1)
        sqData = ""
            
        ' g_sLog is set to four characters of the group caption plus a step name before each
        ' query. A failure can then be traced to the first or second read.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            sqData = Modbus01H_RTU(g_iStation, &H30S, DoIndex, False)
        ElseIf g_sProtocol = "ASCII" Then
            sqData = Modbus01H_ASCII(g_iStation, &H30S, DoIndex, False)
        End If
            
        ' If querying was stopped, the function returns True without touching the buttons or the
        ' timeout box. Callers treat this as a success, not an error.
        If g_flgStopQuerying = True Then
            ReadCFS = True
            Exit Function
        ElseIf (g_strErrMessage = "OK") And (sqData <> "") Then
                
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        End If
            
        ' Reverse flips the bits so the string reads from button 0 onward, the mirror of how the
        ' Update handlers build their mask. For more than 8 outputs, the first byte gives 8
        ' positions and only the first 4 characters of the reversed second byte are kept, so at
        ' most 12 outputs are decoded.
        If DoIndex <= 8 Then
            sqData = HexToBin(sqData)
            sqData = Reverse(sqData)
        Else
            str = Mid(sqData, 1, 2)
            dBin = Mid(sqData, 3, 2)
            str = HexToBin(str)
            str = Reverse(str)
            dBin = HexToBin(dBin)
            dBin = Strings.Left(Reverse(dBin), 4)
            sqData = str & dBin
        End If
            
        ' Image 4 pairs with tag "1" and image 5 with tag "0", the same pairing the click toggles
        ' use. If Mid runs past the end of the string it returns "", so that button matches
        ' neither branch and keeps its previous state.
        For c = 0 To DoIndex - 1
            t_sDoSetting(c) = Mid(sqData, c + 1, 1)
                
            If t_sDoSetting(c) = "0" Then
                cmdCommFailSafe(c).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(c).Tag = "0"
            ElseIf t_sDoSetting(c) = "1" Then
                cmdCommFailSafe(c).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(c).Tag = "1"
            End If
        Next
            
        g_iSignalFrom = 2
        sData = ""
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, &H40S, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, &H40S, 1, False)
        End If
            
        If g_flgStopQuerying = True Then
            ReadCFS = True
            Exit Function
        ElseIf (g_strErrMessage = "OK") And (sData <> "") Then
                
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadCFS = False
            Exit Function
        End If
            
        ' The register holds tenths of a second. For example, "007B" is 123, shown as "12" plus
        ' the separator plus "3".
        sData = CInt("&H" & sData)
        sec = CInt(sData)
        sec = sec \ 10
        txtTimeoutCFS.Text = CStr(sec) & g_sDecimalSeparator & Strings.Right(sData, 1)
            
        ReadCFS = True
    End Function
        
    ''' <summary>
    ''' Flips one power-on button between tag "0"/image 5 and tag "1"/image 4 on the form only.
    ''' Nothing is sent until cmdUpdatePODO is clicked. The click is ignored while the tree is busy,
    ''' when updating is off (with a message), or after a communication error.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(Index As Integer)
        If g_isTreeProcessing = True Then Exit Sub
        If g_flgUpdate = False Then MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Contoso") : Exit Sub
            
        If g_strErrMessage <> "OK" Then Exit Sub
            
        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub
        
    ''' <summary>
    ''' Only indices 0 and 1 have click wrappers here, so power-on toggling is wired for two
    ''' buttons.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(sender As Object, e As System.EventArgs) Handles cmdPowerOnDO0.Click
        Call cmdPowerOnDO_Click(0)
    End Sub
        
    Private Sub cmdPowerOnDO1_Click(sender As Object, e As System.EventArgs) Handles cmdPowerOnDO1.Click
        Call cmdPowerOnDO_Click(1)
    End Sub
        
        
    ''' <summary>
    ''' Rereads the power-on outputs from the device and shows them, discarding any toggles not yet
    ''' sent.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(sender As Object, e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgResp As Boolean
            
        If CommandButtonPreHandle(TimerSearch) = True Then
        Else
            Exit Sub
        End If
            
        On Error Resume Next
        'reset port
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
            
        ' SettingParams runs whether or not the read succeeded. The success message is shown only
        ' when ReadPODO returns True, and a stopped query also counts as True.
        flgResp = ReadPODO(True)
        Call SettingParams(TimerSearch)
            
        If flgResp = False Then Exit Sub
            
        'read ok
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")
    End Sub
        
    ''' <summary>
    ''' Sends the power-on button pattern to coils starting at 0x20, using the same packing as the
    ''' fail-safe update. Unlike the Restore handlers, this one does not clear the serial buffers
    ''' first.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(sender As Object, e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iSec As Integer
        Dim sDoSetting() As String
            
        Dim str_res As String
        Dim str_req As String
            
        Dim str As String
        Dim sub_addr As String
        Dim dBin As String
        Dim dVal As String
        Dim hVal As String
            
        Dim n As Integer
            
        If CommandButtonPreHandle(TimerSearch) = True Then
        Else
            Exit Sub
        End If
            
        sub_addr = ""
        dVal = ""
        ReDim sDoSetting(10)
            
        On Error Resume Next
            
        ' As in the fail-safe update, button 0 ends up as the least significant bit, the index is
        ' always 1, and the mask sent is "0" followed by the BinToHex result.
        iSec = 0
        For n = 0 To DoIndex - 1
            If cmdPowerOnDO(n).Tag = "0" Then
                dVal = "0" & dVal
            ElseIf cmdPowerOnDO(n).Tag = "1" Then
                dVal = "1" & dVal
            End If
        Next
            
        iSec = iSec + 1
        sDoSetting(iSec) = BinToHex("00" & dVal)
            
        If iSec Mod 2 = 1 Then
            sDoSetting(iSec + 1) = "0"
        End If
        sub_addr = sDoSetting(2) & sDoSetting(1)
            
        str_res = Modbus0FH_RTU(0, &H20S, DoIndex, sub_addr)
            
        ' The expected echo is the coil address and count. For example, DoIndex = 2 gives "0020" &
        ' "0002".
        str_req = Strings.Right("000" & Hex(&H20S), 4) & Strings.Right("000" & Hex(DoIndex), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf str_res <> str_req Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly, TimerSearch)
    End Sub
        
    ''' <summary>
    ''' Same coil decoding as the first half of ReadCFS, but for the power-on buttons at 0x20. There
    ''' is no timeout register to read.
    ''' </summary>
    Private Function ReadPODO(flgAlarm As Boolean) As Boolean
        Dim str As String
        Dim t_strRtn As String
        Dim t_sDoSetting() As String
        Dim valueBin As String
        Dim dBin As String
        Dim sData As String
            
        Dim c As Integer
            
        If g_sGartatiaKey = "GartatiaKey" Then
            ReadPODO = False
            Exit Function
        End If
            
        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If
            
        sData = ""
        ReDim t_sDoSetting(DoIndex - 1)
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadPODO1"
        If g_sProtocol = "RTU" Then
            sData = Modbus01H_RTU(g_iStation, &H20S, DoIndex, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus01H_ASCII(g_iStation, &H20S, DoIndex, False)
        End If
            
        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        ElseIf (g_strErrMessage = "OK") And (sData <> "") Then
                
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function
        End If
            
        ' For up to 8 outputs the whole reply is one byte. Above 8, the reply is cut to 8 plus 4
        ' positions, exactly as in ReadCFS.
        If DoIndex <= 8 Then
            sData = HexToBin(sData)
            sData = Reverse(sData)
        Else
            str = Mid(sData, 1, 2)
            dBin = Mid(sData, 3, 2)
            str = HexToBin(str)
            str = Reverse(str)
            dBin = HexToBin(dBin)
            dBin = Strings.Left(Reverse(dBin), 4)
            sData = str & dBin
        End If
            
        ' Characters other than "0" and "1", or missing positions, leave that button's image and
        ' tag as they were.
        For c = 0 To DoIndex - 1
            t_sDoSetting(c) = Mid(sData, c + 1, 1)
                
            If t_sDoSetting(c) = "0" Then
                cmdPowerOnDO(c).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(c).Tag = "0"
            ElseIf t_sDoSetting(c) = "1" Then
                cmdPowerOnDO(c).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(c).Tag = "1"
            End If
        Next
            
        'read ok
        ReadPODO = True
    End Function
        
        
        
    ''' <summary>
    ''' Rereads the channel setting from the device through ReadChannel. SettingParams always runs
    ''' afterwards, and the success message appears only if the read returned True.
    ''' </summary>
    Private Sub cmdRestoreChannel_Click(sender As Object, e As System.EventArgs) Handles cmdRestoreChannel.Click
        Dim flgResp As Boolean
        If CommandButtonPreHandle(TimerSearch) = True Then
        Else
            Exit Sub
        End If
            
        On Error Resume Next
        'reset port
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
            
        flgResp = ReadChannel(True)
        Call SettingParams(TimerSearch)
            
        If flgResp = False Then Exit Sub
            
        'read ok
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")
    End Sub
        
        
    'Update Channel
    Private Sub cmdUpdateChannel_Click(sender As Object, e As System.EventArgs) Handles cmdUpdateChannel.Click
        ' Writes the selected channel mode to register 0: 0, 1 or 2 for the three options. After
        ' the echo is confirmed, it enables the matching motor controls.
        Dim str_req As String
        Dim str_res As String
            
        If CommandButtonPreHandle(TimerSearch) = True Then
        Else
            Exit Sub
        End If
            
        ' If no option is checked, str_req stays "" and the empty value is sent to the device.
        str_req = ""
        On Error Resume Next
            
        'check condition
        If optSelection1.Checked = True Then
            str_req = "0000"
        ElseIf optSelection2.Checked = True Then
            str_req = "0001"
        ElseIf optSelection3.Checked = True Then
            str_req = "0002"
        End If
            
        ' The single-register write is expected to echo the value written, so the reply is
        ' compared directly with str_req.
        str_res = Modbus06H_RTU(0, &H0S, str_req)
            
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf str_res <> str_req Then
            Call ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If
            
        ' The motor controls change only after the device has confirmed the new mode. On failure
        ' the form keeps the previous layout.
        Call SetStepDCMotor()
            
            
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbOKOnly, TimerSearch)
    End Sub
        
    ''' <summary>
    ''' Enables the motor controls and labels for the checked mode and records it in
    ''' f_iMotorSettings as 1, 2 or 3. If no option is checked, nothing changes.
    ''' </summary>
    Private Sub SetStepDCMotor()
        ' Mode 1 enables all step-motor buttons (cmdMotor0 to cmdMotor3) and labels, and disables
        ' all DC-motor ones.
        If optSelection1.Checked = True Then
            grpStepMotor.Enabled = True
            grpDCMotor.Enabled = False
            cmdMotor1.Enabled = True
            cmdMotor0.Enabled = True
            cmdMotor3.Enabled = True
            cmdMotor2.Enabled = True
            StepMotorLabel1.Enabled = True
            StepMotorLabel2.Enabled = True
            StepMotorLabel3.Enabled = True
            StepMotorLabel4.Enabled = True
            cmdMotor4.Enabled = False
            cmdMotor5.Enabled = False
            cmdMotor6.Enabled = False
            cmdMotor7.Enabled = False
            DCMotorLabel1.Enabled = False
            DCMotorLabel2.Enabled = False
            DCMotorLabel3.Enabled = False
            DCMotorLabel4.Enabled = False
            f_iMotorSettings = 1
        ElseIf optSelection2.Checked = True Then
            grpStepMotor.Enabled = False
            grpDCMotor.Enabled = True
            cmdMotor1.Enabled = False
            cmdMotor0.Enabled = False
            cmdMotor3.Enabled = False
            cmdMotor2.Enabled = False
            StepMotorLabel1.Enabled = False
            StepMotorLabel2.Enabled = False
            StepMotorLabel3.Enabled = False
            StepMotorLabel4.Enabled = False
            cmdMotor4.Enabled = True
            cmdMotor5.Enabled = True
            cmdMotor6.Enabled = True
            cmdMotor7.Enabled = True
            DCMotorLabel1.Enabled = True
            DCMotorLabel2.Enabled = True
            DCMotorLabel3.Enabled = True
            DCMotorLabel4.Enabled = True
            f_iMotorSettings = 2
        ElseIf optSelection3.Checked = True Then
            grpStepMotor.Enabled = True
            grpDCMotor.Enabled = True
            cmdMotor1.Enabled = True
            cmdMotor0.Enabled = True
            cmdMotor3.Enabled = False
            cmdMotor2.Enabled = False
            StepMotorLabel1.Enabled = True
            StepMotorLabel2.Enabled = True
            StepMotorLabel3.Enabled = False
            StepMotorLabel4.Enabled = False
            cmdMotor4.Enabled = False
            cmdMotor5.Enabled = False
            cmdMotor6.Enabled = True
            cmdMotor7.Enabled = True
            DCMotorLabel1.Enabled = False
            DCMotorLabel2.Enabled = False
            DCMotorLabel3.Enabled = True
            DCMotorLabel4.Enabled = True
            f_iMotorSettings = 3
        End If
    End Sub
        
End Class
