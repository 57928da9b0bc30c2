' Configures a digital-output module's communication fail-safe states, fail-safe timeout and
' power-on output states over Modbus RTU or ASCII through SerialPort1. Toggle buttons hold each
' output's chosen state in their Tag ("0" or "1"). The update handlers pack those Tags into hex
' and, at level 3, first write m_sVerified to register 48 before writing coils (48 for fail-safe,
' 32 for power-on) and register 64 (timeout). ReadCFS does the reverse, loading coil bits into the
' buttons and register 64 into the timeout box. Each Modbus helper reports through the shared
' g_strErrMessage, which is "OK" on success and is checked after each request.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm5
	Inherits System.Windows.Forms.Form

#Region "CommFailSafe"
    ''' <summary>
    ''' Sends the fail-safe output states and the timeout to the module, then shows the timeout
    ''' value read back from the write response.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        ' At level 3 the password prompt is shown until the user has been verified once.
        If m_iLevel = 3 AndAlso Not m_isVerified Then
            If Not VerifiedPwd() Then Exit Sub
        End If

        ' If CommandButtonPreHandle returns False nothing is sent; each validation exit below
        ' restores the cursor and re-enables TimerSearch.
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The timeout is stored in tenths of a second, so 6553.5 is the largest value whose
        ' tenfold, 65535, fits a 16-bit register.
        If CSng(txtTimeoutCFS.Text) < 0 Or CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        Dim iVal, iFirstByte, iRetryTimes, iIdx As Integer
        Dim sModbusRsp, sModbusSend, sHexTimeout, sTmp, sVarData(10), sVarCFS As String

        sModbusRsp = ""
        sModbusSend = ""
        sVarCFS = ""
        ' On Error Resume Next stays active for the rest of the method; only this check reads Err,
        ' so a port that cannot be cleared is treated as disconnected.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Each Tag is prepended, so within every group of four the lower channel ends up
        ' rightmost; every fourth channel closes a nibble into sVarData(1), (2), …, and a short
        ' last group is closed at the final channel. Example: Tags 1,0,0,0 for channels 0–3 give
        ' "0001" in sVarData(1), and channels 4–5 with Tags 1,1 give "11" in sVarData(2).
        iFirstByte = 0
        For iIdx = 0 To m_iDO - 1
            'index=0~31
            If cmdCommFailSafe(iIdx).Tag = "0" Then
                sVarCFS = "0" & sVarCFS
            ElseIf cmdCommFailSafe(iIdx).Tag = "1" Then
                sVarCFS = "1" & sVarCFS
            End If

            If (iIdx + 1) Mod 4 = 0 Then
                iFirstByte = iFirstByte + 1
                sVarData(iFirstByte) = BinToHex(sVarCFS)
                sVarCFS = ""
            ElseIf iIdx = m_iDO - 1 Then
                iFirstByte = iFirstByte + 1
                sVarData(iFirstByte) = BinToHex(sVarCFS)
            End If
        Next iIdx

        ' An odd nibble count is padded with "0" so the swap below always forms whole bytes; with
        ' m_iDO = 4, sVarData(2) becomes "0".
        If iFirstByte Mod 2 = 1 Then
            sVarData(iFirstByte + 1) = "0"
        End If

        ' Nibbles are swapped pairwise so each byte reads channels 4–7 then 0–3 (for nibbles A and
        ' B the result is "BA"). Unused slots are Nothing and concatenate as empty text.
        sHexTimeout = sVarData(2) & sVarData(1) & sVarData(4) & sVarData(3) & sVarData(6) & sVarData(5) & sVarData(8) & sVarData(7) & sVarData(10) & sVarData(9)

        'Verify password
        If m_iLevel = 3 Then
            ' In ASCII mode every request is followed by an m_iASCII ms pause before the next one.
            If g_sProtocol = "RTU" Then
                sModbusRsp = Modbus06H_RTU(g_iStation, 48, m_sVerified, False)
            ElseIf g_sProtocol = "ASCII" Then
                sModbusRsp = Modbus06H_ASCII(g_iStation, 48, m_sVerified, False)
                System.Threading.Thread.Sleep(m_iASCII)
            End If
        End If

        'Write Fail safe mode variable for DO parser
        If m_iLevel = 1 Then
            ' Level 1 always uses the RTU helper with station 0, regardless of g_sProtocol.
            sModbusRsp = Modbus0FH_RTU(0, 48, m_iDO, sHexTimeout)
        ElseIf m_iLevel = 3 Then
            If g_sProtocol = "RTU" Then
                sModbusRsp = Modbus0FH_RTU(g_iStation, 48, m_iDO, sHexTimeout)
            ElseIf g_sProtocol = "ASCII" Then
                ' In ASCII mode each coil is written on its own with function 05, using FF for on
                ' and 00 for off. The loop runs over the whole button array (UBound), not m_iDO.
                For iIdx = 0 To UBound(cmdCommFailSafe)
                    If cmdCommFailSafe(iIdx).Tag = "1" Then
                        sHexTimeout = "FF"
                    ElseIf cmdCommFailSafe(iIdx).Tag = "0" Then
                        sHexTimeout = "00"
                    End If
                    sModbusRsp = Modbus05H_ASCII(g_iStation, 48 + iIdx, sHexTimeout)
                    System.Threading.Thread.Sleep(m_iASCII)
                Next
            End If
        End If

        ' A disconnect removes the module node from the tree; any other error clears the I/O
        ' display and reports through SettingForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Example: 12.3 becomes 123, and Hex of "123" is "7B", so sTmp is "007B", the four-digit
        ' form the write reply is compared against.
        iVal = CSng(txtTimeoutCFS.Text) * 10
        sModbusSend = CStr(iVal)
        sTmp = Microsoft.VisualBasic.Right("000" & Hex(sModbusSend), 4)


        'Write Comm fail safe timeout value
        If m_iLevel = 1 Then
            sModbusRsp = Modbus06H_RTU(0, 64, sModbusSend, False)
        ElseIf m_iLevel = 3 Then
            If g_sProtocol = "RTU" Then
                sModbusRsp = Modbus06H_RTU(g_iStation, 64, sModbusSend, False)
            ElseIf g_sProtocol = "ASCII" Then
                sModbusRsp = Modbus06H_ASCII(g_iStation, 64, sModbusSend, False)
            End If
            System.Threading.Thread.Sleep(500)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sModbusRsp <> sTmp Then
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        Else
            ' The hex reply is turned back into decimal text, so "007B" becomes "123".
            sModbusRsp = CStr(CInt("&H" & sModbusRsp))
        End If

        iVal = CInt(sModbusRsp)
        iVal \= 10
        ' Integer division gives the whole part and the last digit gives the tenths: "123" shows
        ' as 12.3, and "5" shows as 0.5, using the locale's decimal separator.
        txtTimeoutCFS.Text = CStr(iVal) & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sModbusRsp, 1)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub
#End Region

    ''' <summary>
    ''' Reads register 212 and formats the first two hex characters and the next two as major.minor,
    ''' so "0102" becomes "01.02". The text box always shows the stored sVer, which keeps its
    ''' previous value when the read fails.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sModbusRsp As String
        Dim sVersion As String = ""
        Dim ssubVersion As String = ""
        ' The log tag is characters 2–5 of the group box caption followed by the step name.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadVersion"
        If g_sProtocol = "RTU" Then
            sModbusRsp = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sModbusRsp = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If
        If g_strErrMessage = "OK" And Not sModbusRsp = "" Then
            sVersion = Mid(sModbusRsp, 1, 2)
            ssubVersion = Mid(sModbusRsp, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sVersion & "." & ssubVersion
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Returns True when both reads succeed, or when g_flgStopQuerying is set after a request;
    ''' otherwise it returns False. flgAlarm decides whether a failure clears the display and shows
    ''' a message.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim iVal As Integer
        Dim sVarData() As String

        ' Jumping to ExitLine leaves the result unassigned, so the function returns False.
        If g_sGartatiaKey = "GartatiaKey" Then GoTo ExitLine
        If g_strErrMessage <> "OK" Then ReadCFS = False : Exit Function


        Dim sModbusRsp1, sModbusRsp2 As String
        Dim sData1, sData2 As String
        Dim iIdx As Integer

        sModbusRsp2 = ""
        ReDim sVarData(m_iDO - 1)
        sModbusRsp1 = ""


        'Read Fail safe mode variable for DO parser
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            sModbusRsp1 = Modbus01H_RTU(g_iStation, 48, m_iDO, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModbusRsp1 = Modbus01H_ASCII(g_iStation, 48, m_iDO, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function

        If g_strErrMessage <> "OK" OrElse sModbusRsp1 = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Setup")

            End If
            ReadCFS = False
            Exit Function
        End If

        ' HexToBin followed by Reverse puts channel 0 at character 1. Up to 8 outputs fit one
        ' byte; otherwise only the first four characters of the reversed second byte are kept,
        ' giving channels 8–11.
        If m_iDO <= 8 Then
            sModbusRsp1 = HexToBin(sModbusRsp1)
            sModbusRsp1 = Reverse(sModbusRsp1)
        Else
            sData1 = Mid(sModbusRsp1, 1, 2)
            sData2 = Mid(sModbusRsp1, 3, 2)
            sData1 = HexToBin(sData1)
            sData1 = Reverse(sData1)
            sData2 = HexToBin(sData2)
            sData2 = Reverse(sData2)

            sData2 = Microsoft.VisualBasic.Left(sData2, 4)
            sModbusRsp1 = sData1 & sData2
        End If

        For iIdx = 0 To m_iDO - 1
            sVarData(iIdx) = Mid(sModbusRsp1, iIdx + 1, 1)
            If sVarData(iIdx) = "0" Then
                ' Image 5 marks off and image 4 marks on; the Tag mirrors the state so the update
                ' handler can pack it later.
                cmdCommFailSafe(iIdx).Image = frmMainMDI.Image16.Images.Item(5)
                cmdCommFailSafe(iIdx).Tag = "0"
            ElseIf sVarData(iIdx) = "1" Then
                cmdCommFailSafe(iIdx).Image = frmMainMDI.Image16.Images.Item(4)
                cmdCommFailSafe(iIdx).Tag = "1"
            End If
        Next iIdx

        g_iSignalFrom = 2

        sModbusRsp2 = ""

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            sModbusRsp2 = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sModbusRsp2 = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If

        If g_flgStopQuerying Then ReadCFS = True : Exit Function

        If g_strErrMessage <> "OK" OrElse sModbusRsp2 = "" Then

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Setup")
            End If
            ReadCFS = False
            Exit Function
        End If
        ' The timeout read uses the same hex-to-tenths conversion as the update path, e.g. "0064"
        ' gives "100", shown as 10.0.
        sModbusRsp2 = CStr(CInt("&H" & sModbusRsp2))

        iVal = CInt(sModbusRsp2)
        iVal \= 10
        txtTimeoutCFS.Text = CStr(iVal) & g_sDecimalSeparator & Microsoft.VisualBasic.Right(sModbusRsp2, 1)
        ReadCFS = True
ExitLine:
    End Function

    ''' <summary>
    ''' Only toggles the button's Tag and image; nothing is sent until Update. It does nothing
    ''' during tree processing or after a failed exchange, and level 2 only gets a message.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub

        If m_iLevel = 2 Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Module Setup")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

    ''' <summary>
    ''' Each wired button handler forwards its fixed index to the shared toggle routine.
    ''' </summary>
    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub

    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub

    Private Sub cmdPowerOnDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO2.Click
        cmdPowerOnDO_Click(2)
    End Sub

    Private Sub cmdPowerOnDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO3.Click
        cmdPowerOnDO_Click(3)
    End Sub

    ''' <summary>
    ''' Reloads the power-on states from the module through ReadPODO. SettingParams runs whether the
    ''' read succeeded or not, and the confirmation appears only on success.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim isSuccess As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        isSuccess = ReadPODO(True)
        SettingParams(TimerSearch)
        If Not isSuccess Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Module Setup")
    End Sub

    ''' <summary>
    ''' Writes the power-on output states using the same nibble packing as the fail-safe update, but
    ''' to coils starting at 32.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click

        If m_iLevel = 3 AndAlso Not m_isVerified Then
            If Not VerifiedPwd() Then Exit Sub
        End If

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        Dim iIdx, iFirstByte As Integer
        Dim sModbusRsp, sModbusSend, sVar As String
        Dim sVarData(10) As String

        sVar = ""
        sModbusSend = ""

        ' Error trapping is enabled with no Err check, so a runtime error in the steps below does
        ' not stop the method.
        On Error Resume Next
        iFirstByte = 0
        For iIdx = 0 To m_iDO - 1
            'index=0~31
            If cmdPowerOnDO(iIdx).Tag = "0" Then
                sModbusSend = "0" & sModbusSend
            ElseIf cmdPowerOnDO(iIdx).Tag = "1" Then
                sModbusSend = "1" & sModbusSend
            End If

            If (iIdx + 1) Mod 4 = 0 Then
                iFirstByte = iFirstByte + 1
                sVarData(iFirstByte) = BinToHex(sModbusSend)
                sModbusSend = ""
            ElseIf iIdx = m_iDO - 1 Then
                iFirstByte = iFirstByte + 1
                sVarData(iFirstByte) = BinToHex(sModbusSend)
            End If
        Next iIdx

        If iFirstByte Mod 2 = 1 Then
            sVarData(iFirstByte + 1) = "0"
        End If

        ' The pairwise nibble swap gives the same byte layout as the fail-safe write.
        sVar = sVarData(2) & sVarData(1) & sVarData(4) & sVarData(3) & sVarData(6) & sVarData(5) & sVarData(8) & sVarData(7) & sVarData(10) & sVarData(9)

        If m_iLevel = 3 Then
            If g_sProtocol = "RTU" Then
                sModbusSend = Modbus06H_RTU(g_iStation, 48, m_sVerified, False)
            ElseIf g_sProtocol = "ASCII" Then
                sModbusSend = Modbus06H_ASCII(g_iStation, 48, m_sVerified, False)
                System.Threading.Thread.Sleep(m_iASCII)
            End If
        End If

        If m_iLevel = 1 Then
            sModbusSend = Modbus0FH_RTU(0, 32, m_iDO, sVar)
        ElseIf m_iLevel = 3 Then
            If g_sProtocol = "RTU" Then
                sModbusSend = Modbus0FH_RTU(g_iStation, 32, m_iDO, sVar)
            ElseIf g_sProtocol = "ASCII" Then
                For iIdx = 0 To UBound(cmdPowerOnDO)
                    If cmdPowerOnDO(iIdx).Tag = "1" Then
                        sVar = "FF"
                    ElseIf cmdPowerOnDO(iIdx).Tag = "0" Then
                        sVar = "00"
                    End If
                    sModbusSend = Modbus05H_ASCII(g_iStation, 32 + iIdx, sVar)
                    System.Threading.Thread.Sleep(m_iASCII)
                Next
            End If
            ' At level 3, a 500 ms pause follows the coil writes.
            System.Threading.Thread.Sleep(500)
        End If

        ' Success is judged only from g_strErrMessage; unlike the timeout write, the reply is not
        ' compared with the sent data.
        sModbusRsp = sModbusSend
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub
End Class
