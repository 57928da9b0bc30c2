' Reads and edits two sets of per-output settings of a digital output module over Modbus: the
' communication fail-safe states with their timeout, and the power-on states. ReadCFS and ReadPODO
' read the coils, turn the hex reply into one character per output, and set each button's image
' and Tag ('1' uses image 4, '0' uses image 5). Clicking a power-on button only flips its Tag
' locally. cmdUpdatePODO_Click later packs all the Tags into a Modbus 0FH write at the address
' ReadPODO reads, and cmdRestorePODO_Click rereads the device to replace unsaved edits. Both
' readers, and the power-on toggle, stop early unless g_strErrMessage is "OK".
Partial Public Class DigitalOutputForm3
    Inherits System.Windows.Forms.Form

#Region "Form Variables"
#End Region

#Region "Function"
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strTemp1 As String, strTemp2 As String, strCFSInBinary As String
        Dim varResult() As String
        Dim strTemp As String
        Dim j As Integer
        Dim iTimeOutValue As Integer

        ' When g_sGartatiaKey holds this literal, the function leaves at once and returns the
        ' Boolean default False, so nothing is read.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        'Read DO value fail safe mode      
        If Not g_strErrMessage = "OK" Then ReadCFS = False : Exit Function
        strTemp = ""
        ReDim varResult(0 To _doCount - 1)
        strCFSInBinary = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            ' Function 01H reads _doCount coils starting at 30H and returns them as hex text. A
            ' protocol value other than RTU or ASCII leaves the string empty, which falls into the
            ' failure branch below.
            strCFSInBinary = Modbus01H_RTU(g_iStation, &H30, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strCFSInBinary = Modbus01H_ASCII(g_iStation, &H30, _doCount, False)
        End If
        ' A stop request returns True at once, so the caller treats it as success while the
        ' buttons stay as they were.
        If g_flgStopQuerying = True Then ReadCFS = True : Exit Function
        ' The Then branch is empty, so success simply continues past the If. On failure, the
        ' module nodes are removed from the tree only when the port is disconnected. The display
        ' is cleared and the error shown only when flgAlarm is set. The result is False in every
        ' failure case.
        If g_strErrMessage = "OK" And strCFSInBinary <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' Builds a '0'/'1' string in which position 1 is output 0: each byte's binary text is
        ' reversed so its lowest bit comes first. Above 8 outputs, the first byte's characters are
        ' followed by only the first four reversed characters of the second byte.
        If _doCount <= 8 Then
            strCFSInBinary = HexToBin(strCFSInBinary)               '先把Hex轉成Binary
            strCFSInBinary = Reverse(strCFSInBinary)
        Else
            strTemp1 = Mid(strCFSInBinary, 1, 2)
            strTemp2 = Mid(strCFSInBinary, 3, 2)
            strTemp1 = HexToBin(strTemp1)
            strTemp1 = Reverse(strTemp1)
            strTemp2 = HexToBin(strTemp2)
            strTemp2 = Strings.Left(Reverse(strTemp2), 4)
            strCFSInBinary = strTemp1 & strTemp2
        End If
        For j = 0 To _doCount - 1
            varResult(j) = Mid(strCFSInBinary, j + 1, 1)
            With frmMainMDI
                ' Any character other than '0' or '1', such as the empty text read past the end of
                ' a short string, leaves that button unchanged.
                If varResult(j) = "0" Then
                    cmdCommFailSafe(j).Image = .Image16.Images.Item(5)
                    cmdCommFailSafe(j).Tag = "0"
                ElseIf varResult(j) = "1" Then
                    cmdCommFailSafe(j).Image = .Image16.Images.Item(4)
                    cmdCommFailSafe(j).Tag = "1"
                End If
            End With
        Next j

        g_iSignalFrom = 2
        'Read DO Timeout Value
        strTemp = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            strTemp = Modbus03H_RTU(g_iStation, &H40, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strTemp = Modbus03H_ASCII(g_iStation, &H40, 1, False)
        End If
        If g_flgStopQuerying = True Then ReadCFS = True : Exit Function
        If g_strErrMessage = "OK" And strTemp <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            End If
            ReadCFS = False
            Exit Function
        End If
        ' The reply is hex, and assigning the CInt result to the String stores its decimal text.
        ' For reply 00FA, strTemp becomes "250", iTimeOutValue becomes 25, and the box shows 25,
        ' the separator and the last digit, giving 25.0. For 0007 it shows 0.7, so the register
        ' holds tenths.
        strTemp = CInt("&H" & strTemp)      '將16進位轉為10進位
        iTimeOutValue = CInt(strTemp)
        iTimeOutValue = iTimeOutValue \ 10
        txtTimeoutCFS.Text = CStr(iTimeOutValue) & g_sDecimalSeparator & Strings.Right(strTemp, 1)

        ReadCFS = True
    End Function

#End Region

#Region "Command Button Click"

    ''' <summary>
    ''' Shared handler for the eight power-on buttons: it flips the button's Tag between "0" and "1"
    ''' and swaps the image to match, without contacting the module; the write happens in
    ''' cmdUpdatePODO_Click. It does nothing while the tree is busy, shows a message when
    ''' g_flgUpdate is False, and ignores clicks after a communication error.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        'Power On to DO
        If g_isTreeProcessing = True Then Exit Sub
        If g_flgUpdate = False Then MsgBox(LoadLangString("9031") & Space(6), vbInformation, "Module Utility") : Exit Sub
        If Not g_strErrMessage = "OK" Then Exit Sub
        If cmdPowerOnDO(Index).Tag = "0" Then
            With frmMainMDI
                cmdPowerOnDO(Index).Image = .Image16.Images.Item(4)
                cmdPowerOnDO(Index).Tag = "1"
            End With
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            With frmMainMDI
                cmdPowerOnDO(Index).Image = .Image16.Images.Item(5)
                cmdPowerOnDO(Index).Tag = "0"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Each of these handlers passes its button's fixed index to the shared handler.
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
        'Restore Power on value
        Dim Success As Boolean

        ' A False result from the shared pre-check cancels the restore before the port is touched.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' Discarding buffered bytes keeps an old reply from being read as the answer to the next
        ' query. Any error here is treated as a lost port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Rereading with flgAlarm True overwrites unsaved button edits with the device values and
        ' reports failures itself. SettingParams runs before the success test, so it happens on
        ' both outcomes.
        Success = ReadPODO(True)
        Call SettingParams(TimerSearch)
        If Not Success Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "Module Utility")
    End Sub

    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iSize As Integer
        Dim varDataToSend() As String
        Dim strBin As String, strTemp As String, strPacket As String, strResponse As String
        Dim i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        strPacket = ""
        strBin = ""
        ' Index 0 stays unused and nibbles go to indices 1 to iSize. Elements never set stay
        ' Nothing, which concatenates as empty text.
        ReDim varDataToSend(0 To 10)                               '10 Registers (Data is in HEX format)
        On Error Resume Next
        iSize = 0
        ' Each Tag is prepended, so every group of four outputs reads highest output first. Each
        ' group becomes one hex digit, and a final partial group is converted as it stands.
        For i = 0 To _doCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                strBin = "0" & strBin
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                strBin = "1" & strBin
            End If
            If (i + 1) Mod 4 = 0 Then
                iSize = iSize + 1
                varDataToSend(iSize) = BinToHex(strBin)          'Convert 4 Binary to a Hex
                strBin = ""
            ElseIf i = _doCount - 1 Then       '最後剩餘的bit零補1個byte為2Hex
                iSize = iSize + 1
                varDataToSend(iSize) = BinToHex(strBin)
            End If
        Next i
        ' An odd nibble count gets a "0" partner so the swap below forms whole bytes.
        If iSize Mod 2 = 1 Then varDataToSend(iSize + 1) = "0"
        ' Pairs are swapped so each byte has the higher group as its first digit. With 8 outputs
        ' where outputs 0 and 5 are on, the groups give "1" and "2", and the packet is "21".
        strPacket = varDataToSend(2) & varDataToSend(1) & varDataToSend(4) & varDataToSend(3) & varDataToSend(6) & varDataToSend(5) & varDataToSend(8) & varDataToSend(7) & varDataToSend(10) & varDataToSend(9)
        ' Writes _doCount coils starting at 20H, the address ReadPODO reads as the power-on
        ' values.
        strResponse = Modbus0FH_RTU(0, &H20, _doCount, strPacket)
        ' The expected reply echoes the start address and the quantity as four hex digits each;
        ' for 8 outputs that is 00200008. Any other reply counts as a failed write.
        strTemp = Strings.Right("000" & Hex(&H20), 4) & Strings.Right("000" & Hex(_doCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode) : Exit Sub
        If Not strResponse = strTemp Then
            ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation Or vbOKOnly, TimerSearch, True)
            Exit Sub
        End If
        Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation Or vbOKOnly, TimerSearch, True)
    End Sub
    ''' <summary>
    ''' Follows the same flow as ReadCFS but reads from address 20H, fills the power-on buttons, and
    ''' reads no timeout.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strTemp1 As String, strTemp2 As String, strPODOInBinary As String
        Dim varResult() As String
        Dim j As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        'Read DO value power on mode      
        If Not g_strErrMessage = "OK" Then ReadPODO = False : Exit Function
        strPODOInBinary = ""
        ReDim varResult(0 To _doCount - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
        If g_sProtocol = "RTU" Then
            strPODOInBinary = Modbus01H_RTU(g_iStation, &H20, _doCount, False)         '20H address is DO value as power on mode.
        ElseIf g_sProtocol = "ASCII" Then
            strPODOInBinary = Modbus01H_ASCII(g_iStation, &H20, _doCount, False)
        End If
        If g_flgStopQuerying = True Then ReadPODO = True : Exit Function
        If g_strErrMessage = "OK" And strPODOInBinary <> "" Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Module Utility")
            End If
            ReadPODO = False
            Exit Function
        End If

        If _doCount <= 8 Then
            strPODOInBinary = HexToBin(strPODOInBinary)               '先把Hex轉成Binary
            strPODOInBinary = Reverse(strPODOInBinary)
        Else
            strTemp1 = Mid(strPODOInBinary, 1, 2)
            strTemp2 = Mid(strPODOInBinary, 3, 2)
            strTemp1 = HexToBin(strTemp1)
            strTemp1 = Reverse(strTemp1)
            strTemp2 = HexToBin(strTemp2)
            strTemp2 = Strings.Left(Reverse(strTemp2), 4)
            strPODOInBinary = strTemp1 & strTemp2
        End If
        For j = 0 To _doCount - 1
            varResult(j) = Mid(strPODOInBinary, j + 1, 1)
            With frmMainMDI
                If varResult(j) = "0" Then
                    cmdPowerOnDO(j).Image = .Image16.Images.Item(5)
                    cmdPowerOnDO(j).Tag = "0"
                ElseIf varResult(j) = "1" Then
                    cmdPowerOnDO(j).Image = .Image16.Images.Item(4)
                    cmdPowerOnDO(j).Tag = "1"
                End If
            End With
        Next j
        ReadPODO = True
    End Function
    ''' <summary>
    ''' Enables or disables all the communication-parameter controls together, including the button
    ''' that sends them.
    ''' </summary>
    Private Sub SetComponents(ByVal IsEnabled As Boolean)

        txtDec.Enabled = IsEnabled
        cmdUp.Enabled = IsEnabled
        cmdDown.Enabled = IsEnabled
        cboBaudRate.Enabled = IsEnabled
        cboParity.Enabled = IsEnabled
        cboStopBits.Enabled = IsEnabled
        cboProtocol.Enabled = IsEnabled
        cmdUpdateModuleCommParameter.Enabled = IsEnabled
    End Sub

#End Region

End Class
