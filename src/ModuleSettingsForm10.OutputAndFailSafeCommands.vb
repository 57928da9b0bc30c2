Partial Public Class ModuleSettingsForm10
    Inherits System.Windows.Forms.Form

    Private Sub cmdDO_Click(ByVal Index As Integer)
        'DO, RO control, set signal from is 1(Manual)
        Dim sBinValue As String, sHexValue As String
        Dim k As Integer
        Dim sData As String, sStatus As String
        Dim Temp As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sStatus = ""
        Temp = ""

        If cmdDO(Index).Tag = "0" Then
            ' The new state is the opposite of the shown one. A 05H coil write takes FF00 for on
            ' and 0000 for off.
            Temp = "FF"
        Else
            If cmdDO(Index).Tag = "1" Then
                Temp = "00"
            End If
        End If

        ' In update mode the command goes to station 0, not the selected station.
        If g_flgUpdate Then
            g_iStation = 0
        End If

        sHexValue = Temp & "00"
        ' Error suppression stays on for the rest of the procedure. Err is checked only after the
        ' serial buffers are flushed.
        On Error Resume Next
        ' Whether to flush the serial buffers depends on g_isEthernetConnected, while _useTcp
        ' picks the frame format.
        If Not g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        'Send Modbus
        If _useTcp Then
            ' Output n is coil 16 + n, so output 3 is coil 19.
            sStatus = Modbus05H_TCP(g_iStation, 16 + Index, Temp)
        Else
            ' Station 0 is always sent with RTU framing on serial, even when the ASCII protocol is
            ' selected.
            If g_sProtocol = "RTU" Or g_iStation = 0 Then
                sStatus = Modbus05H_RTU(g_iStation, 16 + Index, Temp)
            ElseIf g_sProtocol = "ASCII" Then
                sStatus = Modbus05H_ASCII(g_iStation, 16 + Index, Temp)
            End If
        End If

        If Not g_isEthernetConnected Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        If g_strErrMessage = "OK" And sStatus <> "" Then
            ' Pauses Delay(g_iBaudRate) milliseconds on the UI thread before polling resumes.
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ' Any failure or empty reply marks the outputs disconnected and ends without resuming
            ' the timer here.
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        ' The button flips only after the module answered, so a failed write leaves the old state
        ' on screen.
        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdDO(Index).Tag = "1"
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdDO(Index).Tag = "0"
        End If

        sBinValue = ""
        ' Output 0 is the rightmost bit. With outputs 0 and 3 on out of 8, sBinValue is "00001001"
        ' and the box shows 0x09. Only the first 8 characters are shown.
        For k = _doCount - 1 To 0 Step -1
            sBinValue = sBinValue & cmdDO(k).Tag
        Next k

        sData = BinToHex(Mid(sBinValue, 1, 4)) & BinToHex(Mid(sBinValue, 5, 4))
        txtDO.Text = "0x" & sData

        Me.Cursor = Cursors.Default

        g_iSignalFrom = 1
        g_flgCmdPressing = False
        ' Polling is turned back on only after a successful write.
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

    Private Sub cmdDO2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub

    Private Sub cmdDO3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    Private Sub cmdDO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub

    Private Sub cmdDO5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub

    Private Sub cmdDO6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub

    Private Sub cmdDO7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDO7.Click
        cmdDO_Click(7)
    End Sub

    ''' <summary>
    ''' Changes only the on-screen fail-safe state. Nothing goes to the module until
    ''' cmdUpdateCFS_Click runs.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Zentrix")
            Exit Sub
        End If

        ' Toggling is ignored while the last communication result is not "OK".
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
        cmdCommFailSafe_Click(0)
    End Sub

    Private Sub cmdCommFailSafe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub

    Private Sub cmdCommFailSafe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub

    Private Sub cmdCommFailSafe3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub

    Private Sub cmdCommFailSafe4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub

    Private Sub cmdCommFailSafe5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub

    Private Sub cmdCommFailSafe6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub

    Private Sub cmdCommFailSafe7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub

    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress

        ' Digits, backspace (8) and the decimal separator pass. Any other key is replaced by a
        ' null char and dropped.
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub

        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.KeyChar = vbNullChar
            End If
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val stops at the first character it cannot read, so "12abc" becomes 12 and an empty box
        ' becomes 0.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    Private Sub cmdRestoreCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgSuccess As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        If Not g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        ' Power-on settings are read only when the fail-safe read succeeded. SettingParams runs in
        ' both cases, but the success message shows only when both reads worked.
        flgSuccess = ReadCFS(True)
        If flgSuccess Then
            flgSuccess = ReadPODO(True)
        End If
        SettingParams(TimerSearch)
        If Not flgSuccess Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Zentrix")
    End Sub

    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim sOutput() As String
        Dim sDataSend As String
        Dim sStatus As String
        Dim sModuleN As String, sRegAddr As String
        Dim i As Integer
        Dim bin As String
        Dim iTimeout As Integer
        Dim sData As String
        Dim iCount As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If Not isInitMode() Then Exit Sub

        ' Every validation exit puts the cursor back and turns the polling timer back on before
        ' returning.
        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "Zentrix")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "Zentrix")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' The timeout goes into one 16-bit register, hence the 0 to 65535 limit.
        If Val(txtTimeoutCFS.Text) < 0 Or Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), MsgBoxStyle.Exclamation, "Zentrix")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        sDataSend = ""
        bin = ""
        ' Slots 1 to 10 carry nibbles and slot 0 is never used, so at most 40 outputs fit.
        ReDim sOutput(10)

        On Error Resume Next
        If Not g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        iCount = 0

        ' Each nibble builds highest index leftmost, so its first character is the highest output
        ' in the group. A nibble closes every 4 outputs, or early at the last output, so 6 outputs
        ' give a 2-bit second nibble.
        For i = 0 To _doCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                bin = "0" & bin
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                bin = "1" & bin
            End If

            If (i + 1) Mod 4 = 0 Then
                iCount = iCount + 1
                sOutput(iCount) = BinToHex(bin)
                bin = ""
            ElseIf i = _doCount - 1 Then
                iCount = iCount + 1
                sOutput(iCount) = BinToHex(bin)
            End If
        Next i

        ' An odd nibble count gets a "0" high nibble so the last byte is whole. With 4 outputs,
        ' sOutput(2) becomes "0" and the data is "0" & sOutput(1). Unfilled slots add nothing to
        ' the string.
        If iCount Mod 2 = 1 Then
            sOutput(iCount + 1) = "0"
        End If

        ' Bytes go out high nibble first: sOutput(2) holds outputs 4-7 and sOutput(1) outputs 0-3.
        ' With 8 outputs and only 0 and 5 on, the nibbles are "1" and "2", so sDataSend is "21".
        sDataSend = sOutput(2) & sOutput(1) & sOutput(4) & sOutput(3) & _
                        sOutput(6) & sOutput(5) & sOutput(8) & sOutput(7) & sOutput(10) & sOutput(9)

        If _useTcp Then
            sStatus = Modbus0FH_TCP(g_iStation, &H30, _doCount, sDataSend)
        Else
            sStatus = Modbus0FH_RTU(g_iStation, &H30, _doCount, sDataSend)
        End If

        ' Gives the module 50 ms before the next request.
        System.Threading.Thread.Sleep(50)

        sRegAddr = Strings.Right("000" & Hex(&H30), 4) 'Register address
        sModuleN = Strings.Right("000" & Hex(_doCount), 4)

        ' A lost COM port removes the module's tree nodes. Any other mismatch goes to ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sStatus <> sRegAddr & sModuleN Then
            ErrHandle()
            Exit Sub
        End If

        'Modbus06H, write timeout value
        iTimeout = CInt(txtTimeoutCFS.Text)
        sData = CStr(iTimeout)
        ' The 06H reply is compared with the written value in 4-digit hex, so a timeout of 300
        ' must come back as "012C".
        sRegAddr = Strings.Right("000" & Hex(sData), 4)

        If _useTcp Then
            sStatus = Modbus06H_TCP(g_iStation, &HB0, sData, False)
        Else
            sStatus = Modbus06H_RTU(g_iStation, &HB0, sData, False)
        End If

        System.Threading.Thread.Sleep(50)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sStatus <> sRegAddr Then
            ErrHandle()
            Exit Sub
        End If

        ' The echoed value is shown again in decimal, so the box holds what the module accepted.
        txtTimeoutCFS.Text = CInt("&H" & sStatus)

        ' After both writes succeed, the power-on settings are written too, so one click sends
        ' fail-safe states, timeout and power-on outputs.
        cmdUpdatePODO_Click(sender, e)
    End Sub

    Private Sub ReadVersion(ByRef txtPass As TextBox)

        Dim sOutput As String, sOutput1 As String
        Dim s1VerDec As String

        sOutput1 = ""
        s1VerDec = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"

        'Modbus03H, read version
        If _useTcp Then
            sOutput = Modbus03H_TCP(g_iStation, &HD4, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sOutput = Modbus03H_RTU(g_iStation, &HD4, 1, False)
        Else
            sOutput = Modbus03H_ASCII(g_iStation, &HD4, 1, False)
        End If

        If g_strErrMessage = "OK" And sOutput <> "" Then
            ' The version register comes back as 4 hex characters shown as major.minor: "0102"
            ' becomes "01.02".
            sOutput1 = Mid(sOutput, 1, 2)
            s1VerDec = Mid(sOutput, 3, 2)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = sOutput1 & "." & s1VerDec
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If Not g_isEthernetConnected Then ComIsDisconnected()
        End If

        ' The stored version is shown even after a failed read, so the box keeps the last known
        ' value.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer

    End Sub

    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim sOutput As String, sOutput1 As String()
        Dim strDO As String, strRO As String
        Dim sDataCFS As String
        Dim k As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then Return False

        'Modbus01H, read CFS value
        sDataCFS = ""
        ReDim sOutput1(_doCount - 1)
        sOutput = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If _useTcp Then
            sOutput = Modbus01H_TCP(g_iStation, &H30, _doCount, False)
        ElseIf g_sProtocol = "RTU" Then
            sOutput = Modbus01H_RTU(g_iStation, &H30, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sOutput = Modbus01H_ASCII(g_iStation, &H30, _doCount, False)
        End If

        ' Stopping the query counts as success, and the controls keep what they held.
        If g_flgStopQuerying Then Return True

        If g_strErrMessage = "OK" And sOutput <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            ' With flgAlarm False, a failed read returns False without clearing outputs or showing
            ' a message.
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Zentrix")
            End If
            Return False
        End If
        ' A 01H reply packs output 0 in the lowest bit, so each byte is reversed to put output k
        ' at character k+1. Above 8 outputs the second byte gives only its low 4 bits, so at most
        ' 12 outputs are read.
        If _doCount <= 8 Then
            sOutput = HexToBin(sOutput)
            sOutput = Reverse(sOutput)
        Else
            strDO = Mid(sOutput, 1, 2)
            strRO = Mid(sOutput, 3, 2)
            strDO = HexToBin(strDO)
            strDO = Reverse(strDO)

            strRO = HexToBin(strRO)
            strRO = Strings.Left(Reverse(strRO), 4)
            sOutput = strDO & strRO
        End If

        For k = 0 To _doCount - 1
            sOutput1(k) = Mid(sOutput, k + 1, 1)
            If sOutput1(k) = "0" Then
                cmdCommFailSafe(k).Image = frmMainMDI.Image16.Images(5)
                cmdCommFailSafe(k).Tag = "0"
            ElseIf sOutput1(k) = "1" Then
                cmdCommFailSafe(k).Image = frmMainMDI.Image16.Images(4)
                cmdCommFailSafe(k).Tag = "1"
            End If
        Next k

        ' Records that the displayed output states now come from the module's fail-safe settings.
        g_iSignalFrom = 2

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        'Modbus03H, read CFS timeout
        If _useTcp Then
            sDataCFS = Modbus03H_TCP(g_iStation, &HB0, 1, False)
        ElseIf g_sProtocol = "RTU" Then
            sDataCFS = Modbus03H_RTU(g_iStation, &HB0, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sDataCFS = Modbus03H_ASCII(g_iStation, &HB0, 1, False)
        End If

        If g_flgStopQuerying Then Return True

        If g_strErrMessage = "OK" And sDataCFS <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Zentrix")
            End If
            Return False
        End If

        ' The timeout arrives as hex and is shown in decimal: "012C" becomes 300.
        sDataCFS = CInt("&H" & sDataCFS)
        txtTimeoutCFS.Text = sDataCFS

        Return True
    End Function

    ''' <summary>
    ''' Changes only the on-screen power-on state. Nothing goes to the module until an update runs.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)

        If g_isTreeProcessing Then Exit Sub
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "Zentrix")
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then Exit Sub
        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub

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

    Private Sub cmdPowerOnDO4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO4.Click
        cmdPowerOnDO_Click(4)
    End Sub

    Private Sub cmdPowerOnDO5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO5.Click
        cmdPowerOnDO_Click(5)
    End Sub

    Private Sub cmdPowerOnDO6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO6.Click
        cmdPowerOnDO_Click(6)
    End Sub

    Private Sub cmdPowerOnDO7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO7.Click
        cmdPowerOnDO_Click(7)
    End Sub

    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgSuccess As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        On Error Resume Next
        If Not g_isEthernetConnected Then
            modOperationMDI.SerialPort1.DiscardInBuffer()
            modOperationMDI.SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If
        flgSuccess = ReadPODO(True)
        ' SettingParams runs even when the read failed. Only the success message depends on it.
        SettingParams(TimerSearch)
        If Not flgSuccess Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Zentrix")
    End Sub
End Class
