' Moves power-on output states, power-on analog values and channel type codes between this form's
' controls and a device module, using Modbus over SerialPort1. Restore buttons read the device
' into the controls. ReadPODO reads the coils and analog registers at address 32, and ReadAIType
' reads the input type registers at 64. Update buttons encode the controls and write them back,
' then either compare the reply with its expected echo or check that it is non-empty. After each
' Modbus call, the shared g_strErrMessage decides the path: the disconnected-COM text removes the
' module nodes, and any other failure goes to ClearDIDOForTimeout and a message. The cmdPowerOnDO
' Tags carry bit states from a read to a later write, and cmdUpdateCode_Click writes the input
' codes before calling cmdUpdateCodeOutput_Click for the outputs.
Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        Dim iRet As Boolean = False

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' Under On Error Resume Next, a failure to clear either buffer sets Err instead of
        ' throwing; that is treated as the COM port being gone, and the handler stops before any
        ' Modbus traffic.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        iRet = ReadPODO(True)

        SettingParams(TimerSearch)                            'Mark the current page for re-starting search devices.

        ' ReadPODO also returns True when g_flgStopQuerying interrupts it, so this box can appear
        ' even though the controls were not fully refreshed.
        If iRet = True Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")
        End If

    End Sub

    ''' <summary>
    ''' Writes the coil pattern from address 32, then the two analog values to registers 32 and 33.
    ''' Each write is checked against its expected echo before the next one starts, so any failure
    ''' stops the sequence and the later values are not written.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iBuf As Integer
        Dim sData As String
        Dim sSendString As String
        Dim sRecvString As String
        Dim DataArray() As String
        Dim i As Integer
        Dim sValue As String
        Dim iStart As Integer
        Dim iEnd As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        sSendString = ""
        sData = ""
        ReDim DataArray(10)

        On Error Resume Next

        iBuf = 0

        iStart = 0
        iEnd = _doCount - 1

        ' Each Tag is prepended, so output 0 ends up as the rightmost bit; e.g. tags 1,0,1,1 for
        ' outputs 0..3 give "1101". A Tag other than "0" or "1" adds no bit and shifts the bits of
        ' all higher outputs down one place.
        For i = iStart To iEnd
            If cmdPowerOnDO(i).Tag = "0" Then
                sData = "0" & sData
            Else
                If cmdPowerOnDO(i).Tag = "1" Then
                    sData = "1" & sData
                End If
            End If
        Next

        ' Only one chunk is built, so iBuf is 1 and DataArray(2) becomes "0". DataArray(3..10)
        ' stay Nothing and concatenate as empty, so the payload is "0" followed by the hex of
        ' DataArray(1).
        iBuf = iBuf + 1
        DataArray(iBuf) = BinToHex("00" & sData)
        If (iBuf Mod 2) = 1 Then
            DataArray(iBuf + 1) = "0"
        End If
        sData = DataArray(2) & DataArray(1) & DataArray(4) & DataArray(3) & DataArray(6) & DataArray(5) & DataArray(8) & DataArray(7) & DataArray(10) & DataArray(9)

        ' Station 0 is passed here and in both register writes below, rather than g_iStation.
        sRecvString = Modbus0FH_RTU(0, 32, _doCount, sData)

        ' The expected reply is the start address and the count, each as four hex digits; for 12
        ' outputs, Hex(32) = "20" and Hex(12) = "C" give "0020000C".
        sSendString = Strings.Right("000" & Hex(32), 4) & Strings.Right("000" & Hex(_doCount), 4)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sRecvString <> sSendString Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        System.Threading.Thread.Sleep(10)

        ' Val keeps only the leading numeric part, so "12ab" becomes 12 and text with no leading
        ' number becomes 0 before clamping.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)              'Add to avoid the letters
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)              'Add to avoid the letters

        ' Values are kept between 0 and 4000.
        If Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Text = "4000"
        End If
        If Val(txtAQ0POAO.Text) < 0 Then
            txtAQ0POAO.Text = "0"
        End If
        If Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Text = "4000"
        End If
        If Val(txtAQ1POAO.Text) < 0 Then
            txtAQ1POAO.Text = "0"
        End If

        iBuf = CInt(txtAQ0POAO.Text)
        sValue = CStr(iBuf)
        ' Hex accepts the numeric string; e.g. 1500 gives "5DC", which is padded to "05DC", the
        ' echo expected from the single-register write.
        sSendString = Strings.Right("000" & Hex(sValue), 4)

        System.Threading.Thread.Sleep(10)
        sRecvString = Modbus06H_RTU(0, 32, sValue, False)
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sRecvString <> sSendString Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        iBuf = CInt(txtAQ1POAO.Text)
        sValue = CStr(iBuf)
        sSendString = Strings.Right("000" & Hex(sValue), 4)

        System.Threading.Thread.Sleep(10)
        sRecvString = Modbus06H_RTU(0, 33, sValue, False)
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If sRecvString <> sSendString Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        System.Threading.Thread.Sleep(10)

        ' Success is reported only after all three writes have matched their echoes.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Fills the cmdPowerOnDO buttons from coils (function 01 at 32), then the two text boxes from
    ''' registers 32 and 33 (function 03). Returns False on the early exits and on communication
    ''' failure. Returns True on success and also when g_flgStopQuerying stops it midway, which
    ''' leaves the later controls untouched.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strArray() As String
        Dim strBin0 As String
        Dim strBin1 As String
        Dim sData As String
        Dim k As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        ' An error left by an earlier call stops the read here, so that message is preserved for
        ' the caller.
        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        sData = ""

        ReDim strArray(_doCount - 1)

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"

        If g_sProtocol = "RTU" Then
            sData = Modbus01H_RTU(g_iStation, 32, _doCount, False)

        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus01H_ASCII(g_iStation, 32, _doCount, False)
        End If

        Threading.Thread.Sleep(g_iDelay)

        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage <> "OK" Or sData = "" Then
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Modbus packs the first coil into the lowest bit, so each byte's binary form is reversed
        ' to put coil 0 at character 1. Above 8 outputs, the second byte adds only its first 4
        ' reversed bits, giving 12 characters. For counts above 12, Mid returns "" for the extra
        ' indexes, and those buttons keep their old image and Tag.
        If _doCount <= 8 Then
            sData = HexToBin(sData)
            sData = Reverse(sData)
        Else
            strBin0 = Mid(sData, 1, 2)
            strBin1 = Mid(sData, 3, 2)
            strBin0 = HexToBin(strBin0)
            strBin0 = Reverse(strBin0)
            strBin1 = HexToBin(strBin1)
            strBin1 = Strings.Left(Reverse(strBin1), 4)
            sData = strBin0 & strBin1
        End If

        ' The Tag set here is what cmdUpdatePODO_Click later reads back; image 5 marks a 0 and
        ' image 4 marks a 1.
        For k = 0 To _doCount - 1
            strArray(k) = Mid(sData, k + 1, 1)
            If strArray(k) = "0" Then
                cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images.Item(5)
                cmdPowerOnDO(k).Tag = "0"
            ElseIf strArray(k) = "1" Then
                cmdPowerOnDO(k).Image = frmMainMDI.Image16.Images.Item(4)
                cmdPowerOnDO(k).Tag = "1"
            End If
        Next

        sData = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"

        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 32, 2, False)

        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 32, 2, False)

        End If

        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage <> "OK" Or sData = "" Then
            If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            ReadPODO = False
            Exit Function

        Else
            ' The reply holds two registers as eight hex digits; e.g. "05DC0FA0" sets the boxes to
            ' 1500 and 4000.
            strBin0 = Mid(sData, 1, 4)
            txtAQ0POAO.Text = Val("&H" & strBin0)
            strBin0 = Mid(sData, 5, 4)
            txtAQ1POAO.Text = Val("&H" & strBin0)

            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
            ReadPODO = True
        End If

    End Function

    Private Sub cmdRestoreCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCode.Click
        Dim iRet As Boolean = False

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Both reads report a failure; a failed input read makes the output read return at once.
        ReadAIType(True)

        ReadAQType(True)

        SettingParams(TimerSearch)                            'Mark the current page for re-starting search devices.

        ' Success is judged from g_strErrMessage after both reads, because neither read returns a
        ' value; a failed ReadAIType leaves that message other than "OK".
        If g_strErrMessage = "OK" Then
            MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Contoso")
        End If

    End Sub

    ''' <summary>
    ''' Writes the four input type codes to registers 64 onward and, if that succeeds, passes
    ''' straight to cmdUpdateCodeOutput_Click. The success box for the whole update comes from that
    ''' handler.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCode.Click
        Dim iDelay As Integer
        Dim strSend As String
        Dim DataArray() As String
        Dim strRecv As String
        Dim strData As String
        Dim strCode As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If isInitMode() = False Then
            Exit Sub
        End If

        strSend = ""
        strData = ""
        ReDim DataArray(10)
        strCode = ""

        iDelay = Delay(g_iBaudRate)
        If iDelay < 10 Then
            iDelay = 10
        End If

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Voltage channels use code 0 for 2~10 V and 1 for 0~10 V. A text matching neither adds
        ' nothing, so strCode ends up shorter than 16 digits.
        If cboCode0.Text = "2~10 V" Then strCode = "0000"
        If cboCode0.Text = "0~10 V" Then strCode = "0001"

        If cboCode1.Text = "2~10 V" Then strCode = strCode & "0000"
        If cboCode1.Text = "0~10 V" Then strCode = strCode & "0001"

        ' PT-1000 is tested first because "PT-1000 ..." also starts with "PT-100". The codes are 0
        ' = PT-100 0.00385, 1 = PT-100 0.003916, 2 = PT-1000 0.00385 and 3 = PT-1000 0.003916.
        ' E.g. 0~10 V, 2~10 V, PT-1000 α=0.00385 and PT-100 α=0.003916 give "0001000000020001".
        If Mid(cboCode2.Text, 1, 7) = "PT-1000" Then
            If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
                strCode = strCode & "0003"
            ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
                strCode = strCode & "0002"
            End If
        ElseIf Mid(cboCode2.Text, 1, 6) = "PT-100" Then
            If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
                strCode = strCode & "0001"
            ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
                strCode = strCode & "0000"
            End If
        End If

        If Mid(cboCode3.Text, 1, 7) = "PT-1000" Then
            If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
                strCode = strCode & "0003"
            ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
                strCode = strCode & "0002"
            End If
        ElseIf Mid(cboCode3.Text, 1, 6) = "PT-100" Then
            If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
                strCode = strCode & "0001"
            ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
                strCode = strCode & "0000"
            End If
        End If

        ' One register per channel in order 0..3, which is the layout ReadAIType decodes.
        strData = Modbus10H_RTU(g_iStation, 64, 4, strCode)

        System.Threading.Thread.Sleep(500)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Or strData = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' The same event arguments are passed on, so the output write runs as if its own button
        ' had been clicked.
        cmdUpdateCodeOutput_Click(eventSender, eventArgs)

    End Sub

    ''' <summary>
    ''' Reads the four type registers from 64 and decodes them as the inverse of the encoding in
    ''' cmdUpdateCode_Click.
    ''' </summary>
    Private Sub ReadAIType(ByVal flgAlarm As Boolean)
        Dim sData As String
        Dim strBin As String
        Dim iAI As Integer
        Dim iChannel As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        sData = ""

        iAI = 64
        iChannel = 4

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"

        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, iAI, iChannel, False)

        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, iAI, iChannel, False)

        End If

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub

        ElseIf g_strErrMessage <> "OK" Or sData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Contoso")
            End If
            Exit Sub


        Else
            ' For voltage channels only "0000" means 2~10 V. Any other value, not just 1, is shown
            ' as 0~10 V and stored as 1.
            strBin = Mid(sData, 1, 4)

            If strBin = "0000" Then
                cboCode0.Text = "2~10 V"
                m_iInputTypeCode0 = 0
            Else
                cboCode0.Text = "0~10 V"
                m_iInputTypeCode0 = 1
            End If

            strBin = Mid(sData, 5, 4)

            If strBin = "0000" Then
                cboCode1.Text = "2~10 V"
                m_iInputTypeCode1 = 0
            Else
                cboCode1.Text = "0~10 V"
                m_iInputTypeCode1 = 1
            End If

            ' RTD channels map values 0..3 to the four sensor texts; a value outside 0..3 leaves
            ' the combo's previous text in place.
            strBin = Mid(sData, 9, 4)
            If GetHexValue(strBin) = 0 Then
                cboCode2.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strBin) = 1 Then
                cboCode2.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strBin) = 2 Then
                cboCode2.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strBin) = 3 Then
                cboCode2.Text = "PT-1000 α=0.003916"
            End If

            strBin = Mid(sData, 13, 4)
            If GetHexValue(strBin) = 0 Then
                cboCode3.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strBin) = 1 Then
                cboCode3.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strBin) = 2 Then
                cboCode3.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strBin) = 3 Then
                cboCode3.Text = "PT-1000 α=0.003916"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Calls ReadAQType directly, without the CommandButtonPreHandle gate or the buffer clearing
    ''' that the other handlers use.
    ''' </summary>
    Private Sub cmdRestoreCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCodeOutput.Click
        Call ReadAQType(True)
    End Sub

    ''' <summary>
    ''' Writes the two output type codes to registers 80 and 81 using the same voltage coding as the
    ''' inputs; e.g. 2~10 V then 0~10 V give "00000001". It is also reached from cmdUpdateCode_Click
    ''' after the input codes are written.
    ''' </summary>
    Private Sub cmdUpdateCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCodeOutput.Click
        Dim iDelay As Integer
        Dim strSend As String
        Dim DataArray() As String
        Dim strRecv As String
        Dim strData As String
        Dim strCode As String

        strSend = ""
        strData = ""
        ReDim DataArray(10)
        strCode = ""

        iDelay = Delay(g_iBaudRate)
        If iDelay < 10 Then
            iDelay = 10
        End If

        On Error Resume Next

        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If


        If cboCodeOut0.Text = "2~10 V" Then strCode = "0000"
        If cboCodeOut0.Text = "0~10 V" Then strCode = "0001"


        If cboCodeOut1.Text = "2~10 V" Then strCode = strCode & "0000"
        If cboCodeOut1.Text = "0~10 V" Then strCode = strCode & "0001"

        strData = Modbus10H_RTU(g_iStation, 80, 2, strCode)

        System.Threading.Thread.Sleep(500)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" Or strData = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' When chained from cmdUpdateCode_Click, this single box stands for both the input and
        ' output writes.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

End Class
