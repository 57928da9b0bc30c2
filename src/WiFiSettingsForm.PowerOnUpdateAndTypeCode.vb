' Reads and writes a module's power-on output states and its input and output type codes over
' Modbus, and mirrors the values in this form's buttons, text boxes and combo boxes. The read
' routines query coils or holding registers through the TCP, RTU or ASCII helper chosen by _useTcp
' and g_sProtocol. They decode the hex reply into button Tags and images, text values and
' combo-box labels, which the update handlers later encode back into hex strings for Modbus write
' functions 0F, 06 and 10. Every step shares g_strErrMessage as the status. A read skips its query
' unless the status is "OK", and a disconnected serial port removes the selected module's nodes.
' cmdUpdateCode_Click writes the input types first and then chains into cmdUpdateCodeOutput_Click
' for the output types.
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does three writes in order: the power-on coil pattern at 0x20, analog register 0x20, then
    ''' analog register 0x21. Each reply is compared with an expected echo string, and the first
    ''' mismatch calls ErrHandle and stops, so the later writes are not sent.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iDOValue(10) As String
        Dim strModbus As String
        Dim strModuleData As String = ""
        Dim strCheckData As String = ""
        Dim strPOAORead As String
        Dim iPOAOD0V As Integer
        Dim iPOAOD1V As Integer
        Dim strPODOValue As String = ""

        ' Recreates the 11-slot array (indices 0 to 10), with every element Nothing, which acts as
        ' an empty string when concatenated below.
        ReDim iDOValue(10)

        ' From here any runtime error is ignored and execution moves to the next statement, so
        ' failures surface only through g_strErrMessage and the reply comparisons.
        On Error Resume Next

        Dim iCount As Integer = 0

        ' Prepending puts channel 0 in the rightmost, least significant position. For example,
        ' tags 1,0,1,1 for channels 0 to 3 give "1101". A Tag other than "0" or "1" adds no bit,
        ' which shortens the string.
        For i = 0 To DoChannelCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                strPODOValue = "0" & strPODOValue
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                strPODOValue = "1" & strPODOValue
            End If
        Next

        ' iCount always becomes 1 here, so only iDOValue(1) receives the converted bits, with two
        ' zero bits prefixed before BinToHex.
        iCount = iCount + 1
        iDOValue(iCount) = modOperation.BinToHex("00" & strPODOValue)

        ' Because iCount is 1, this branch is always taken and iDOValue(2) becomes "0".
        If iCount Mod 2 = 1 Then
            iDOValue(iCount + 1) = "0"
        End If

        ' Slots are paired high-then-low (2,1 then 4,3, and so on). Only slots 1 and 2 are filled,
        ' so the payload is "0" followed by iDOValue(1).
        strModuleData = iDOValue(2) & iDOValue(1) & iDOValue(4) & iDOValue(3) & iDOValue(6) & iDOValue(5) & iDOValue(8) & iDOValue(7) & iDOValue(10) & iDOValue(9)

        ' Only TCP or RTU is used for this write; there is no ASCII branch. It writes
        ' DoChannelCount coils starting at 0x20 with function 0F.
        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus0FH_TCP(0, CInt(&H20), DoChannelCount, strModuleData)
        Else
            strModbus = modModbusRTU.Modbus0FH_RTU(0, CInt(&H20), DoChannelCount, strModuleData)
        End If

        System.Threading.Thread.Sleep(50)

        ' Expected echo is the start address and the quantity, each as four hex digits. With 8
        ' channels this gives "0020" & "0008" = "00200008".
        strCheckData = Strings.Right("000" & Hex(&H20), 4) & Strings.Right("000" & Hex(DoChannelCount), 4)

        ' A lost COM port is handled before the echo check: the selected module's nodes are
        ' removed and the handler exits with no message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strModbus <> strCheckData Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Round-tripping through Val makes the text numeric before CInt, for example "12abc"
        ' becomes "12" and blank becomes "0". CInt then rounds fractions, so "2500.6" writes 2501.
        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)

        ' Values are capped at 4000; there is no lower bound, so negative input passes through.
        If Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Text = "4000"
        End If

        If Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Text = "4000"
        End If

        iPOAOD0V = CInt(txtAQ0POAO.Text)
        ' The integer is stored as a string, and Hex converts it back. The expected
        ' single-register echo is the value as four hex digits, e.g. 4000 gives "0FA0".
        strPOAORead = iPOAOD0V
        strCheckData = Strings.Right("000" & Hex(strPOAORead), 4)

        If _useTcp = True Then
            ' Function 06 writes one holding register; 0x20 holds the first power-on analog value.
            strModbus = modModbusTCP.Modbus06H_TCP(0, &H20, strPOAORead, False)
        Else
            strModbus = modModbusRTU.Modbus06H_RTU(0, &H20, strPOAORead, False)
        End If

        System.Threading.Thread.Sleep(50)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strModbus <> strCheckData Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Same steps for the second analog value in register 0x21, but without the 50 ms pause
        ' before checking the reply.
        iPOAOD1V = CInt(txtAQ1POAO.Text)
        strModbus = ""
        strPOAORead = iPOAOD1V
        strCheckData = Strings.Right("000" & Hex(strPOAORead), 4)

        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus06H_TCP(0, &H21, strPOAORead, False)
        Else
            strModbus = modModbusRTU.Modbus06H_RTU(0, &H21, strPOAORead, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strModbus <> strCheckData Then
            Call ErrHandle()
            Exit Sub
        End If

        ' Reached only when all three replies matched their expected echoes.
        Call modOperation.SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Returns True after both reads succeed, or as soon as g_flgStopQuerying is set. Returns False
    ''' on a failed read. The early exits before any query leave the default False.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strReceivedData As String()
        Dim strModbus As String
        Dim strHexTmp, strBinTmp, strHexTmp1 As String
        Dim i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If
        ' A failure from an earlier step short-circuits the read without touching the port.
        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        strModbus = ""
        ' One slot for each output channel's bit character.
        ReDim strReceivedData(DoChannelCount - 1)

        '  Process Digital Output
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
        ' If no protocol branch matches, strModbus stays "" and is treated as a failed read below.
        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus01H_TCP(g_iStation, &H20, DoChannelCount, False)
        ElseIf g_sProtocol = "RTU" Then
            strModbus = modModbusRTU.Modbus01H_RTU(g_iStation, &H20, DoChannelCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strModbus = modModbusASCII.Modbus01H_ASCII(g_iStation, &H20, DoChannelCount, False)
        End If

        ' The stop flag wins over any error and returns True without updating controls.
        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage <> "OK" OrElse strModbus = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call modOperation.RemoveModuleNodes(g_SelectedNode)
            End If

            ' Alarms are optional: with flgAlarm the I/O display is cleared and the error text
            ' shown; otherwise the failure is silent apart from the return value.
            If flgAlarm = True Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadPODO = False
            Exit Function
        Else
            ' Modbus packs coil 0 in the lowest bit of the first byte, so reversing the binary
            ' text makes character 1 correspond to channel 0.
            If DoChannelCount <= 8 Then
                strModbus = modOperation.HexToBin(strModbus)
                strModbus = modOperation.Reverse(strModbus)
            Else
                ' Above 8 channels, the first byte gives channels 0-7 and the second byte's
                ' reversed bits are cut to 4, giving channels 8-11. Higher channels get an empty
                ' Mid result and their buttons stay unchanged.
                strHexTmp = Mid(strModbus, 1, 2)
                strHexTmp1 = Mid(strModbus, 3, 2)

                strBinTmp = modOperation.HexToBin(strHexTmp)
                strBinTmp = modOperation.Reverse(strBinTmp)

                strHexTmp1 = modOperation.HexToBin(strHexTmp1)
                strHexTmp1 = Strings.Left(modOperation.Reverse(strHexTmp1), 4)

                strModbus = strBinTmp & strHexTmp1
            End If

            ' Each bit sets image 5 (off) or 4 (on) from frmMainMDI.Image16 and stores the Tag
            ' that cmdUpdatePODO_Click reads back when writing.
            For i = 0 To DoChannelCount - 1
                strReceivedData(i) = Mid(strModbus, i + 1, 1)

                If strReceivedData(i) = "0" Then
                    cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
                    cmdPowerOnDO(i).Tag = "0"
                ElseIf strReceivedData(i) = "1" Then
                    cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(4)
                    cmdPowerOnDO(i).Tag = "1"
                End If
            Next

            '  Process Power On Analog Output

            strModbus = ""
            g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"

            If _useTcp = True Then
                ' Reads the two registers starting at 0x20, the same ones cmdUpdatePODO_Click
                ' writes with function 06.
                strModbus = modModbusTCP.Modbus03H_TCP(g_iStation, &H20, 2, False)
            ElseIf g_sProtocol = "RTU" Then
                strModbus = modModbusRTU.Modbus03H_RTU(g_iStation, &H20, 2, False)
            ElseIf g_sProtocol = "ASCII" Then
                strModbus = modModbusASCII.Modbus03H_ASCII(g_iStation, &H20, 2, False)
            End If

            If g_flgStopQuerying = True Then
                ReadPODO = True
                Exit Function
            End If

            ' Each register is four hex characters, so "0FA0" in the first position shows 4000 in
            ' txtAQ0POAO.
            If g_strErrMessage = "OK" AndAlso strModbus <> "" Then
                strHexTmp = Mid(strModbus, 1, 4)
                txtAQ0POAO.Text = Val("&H" & strHexTmp)

                strHexTmp = Mid(strModbus, 5, 4)
                txtAQ1POAO.Text = Val("&H" & strHexTmp)
            Else
                If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                    Call modOperation.RemoveModuleNodes(g_SelectedNode)
                End If

                If flgAlarm = True Then
                    Call ClearDIDOForTimeout("Disconnected")
                    MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
                End If
                ReadPODO = False
                Exit Function
            End If
            ReadPODO = True
        End If
    End Function

    ''' <summary>
    ''' Rereads input and output type codes from the module into the combo boxes, then calls
    ''' SettingParams whether or not the reads worked.
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCode.Click

        ' Stops here when the pre-handling check on TimerSearch returns False.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next

        ' Serial only: clearing the port buffers drops stale bytes. An error raised here is caught
        ' by Err.Number and treated as a disconnected port.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Both reads report failures. If the input read fails, ReadAQType sees
        ' g_strErrMessage other than "OK" and returns at once without a message.
        Call ReadAIType(True)
        Call ReadAQType(True)
        ' The status is captured right after the reads, before SettingParams runs, and decides
        ' whether the confirmation box appears.
        Dim flgReadOK As Boolean = (g_strErrMessage = "OK")

        Call modOperation.SettingParams(TimerSearch)
        If flgReadOK = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")

    End Sub

    ''' <summary>
    ''' Encodes the four input-type combo boxes as register values and writes them with function 10
    ''' at 0x40. If that succeeds, it continues with the output-type write.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCode.Click
        Dim strModbus As String
        Dim strCheckData As String = ""
        Dim strModuleData As String = ""
        Dim iDOValue(10) As String

        ReDim iDOValue(10)

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' Writing type codes is allowed only when isInitMode returns True.
        If isInitMode() = False Then Exit Sub

        Dim strModuleType As String = ""

        On Error Resume Next

        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()

            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call modOperation.ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Each combo maps to one four-digit register value. Unrecognised text adds nothing,
        ' leaving the payload shorter than 16 characters. For example, 0~10 V, 2~10 V, "PT-1000
        ' α=0.00385" and "PT-100 α=0.003916" give "0001000000020001".
        If cboCode0.Text = "2~10 V" Then   '0
            strModuleType = "0000"
        ElseIf cboCode0.Text = "0~10 V" Then  '1
            strModuleType = "0001"
        End If

        If cboCode1.Text = "2~10 V" Then     '0
            strModuleType = strModuleType & "0000"
        ElseIf cboCode1.Text = "0~10 V" Then    '1
            strModuleType = strModuleType & "0001"
        End If

        ' PT-1000 must be tested first because the six-character prefix "PT-100" also matches
        ' PT-1000 labels.
        If Mid(cboCode2.Text, 1, 7) = "PT-1000" Then
            If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
                strModuleType = strModuleType & "0003"
            ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
                strModuleType = strModuleType & "0002"
            End If
        ElseIf Mid(cboCode2.Text, 1, 6) = "PT-100" Then
            If Strings.Right(cboCode2.Text, 8) = "0.003916" Then
                strModuleType = strModuleType & "0001"
            ElseIf Strings.Right(cboCode2.Text, 7) = "0.00385" Then
                strModuleType = strModuleType & "0000"
            End If
        End If

        If Mid(cboCode3.Text, 1, 7) = "PT-1000" Then
            If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
                strModuleType = strModuleType & "0003"
            ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
                strModuleType = strModuleType & "0002"
            End If
        ElseIf Mid(cboCode3.Text, 1, 6) = "PT-100" Then
            If Strings.Right(cboCode3.Text, 8) = "0.003916" Then
                strModuleType = strModuleType & "0001"
            ElseIf Strings.Right(cboCode3.Text, 7) = "0.00385" Then
                strModuleType = strModuleType & "0000"
            End If
        End If

        ' Function 10 writes four consecutive registers from 0x40, over TCP or RTU only.
        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus10H_TCP(g_iStation, CInt(&H40), 4, strModuleType)
        Else
            strModbus = modModbusRTU.Modbus10H_RTU(g_iStation, CInt(&H40), 4, strModuleType)
        End If

        System.Threading.Thread.Sleep(50)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' Success falls through; a timeout or empty reply clears the I/O display and hands off to
        ' the timeout handling.
        If g_strErrMessage = "OK" AndAlso strModbus <> "" Then
            'Fall through
        Else
            Call ClearDIDOForTimeout("Disconnected")

            Call modOperation.SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' The output-type write runs next and shows the success message itself.
        Call cmdUpdateCodeOutput_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Reads four registers from 0x40. The first two are voltage ranges, where exactly "0000" means
    ''' 2~10 V and any other value means 0~10 V; the last two are RTD types 0 to 3. The labels it
    ''' sets are the same texts cmdUpdateCode_Click parses.
    ''' </summary>
    Private Sub ReadAIType(ByVal flgAlarm As Boolean)
        Dim strModbus As String
        Dim intStartAddress As Integer
        Dim intLength As Integer
        Dim strHexTmp As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        strModbus = ""

        intStartAddress = &H40
        intLength = 4

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"

        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus03H_TCP(g_iStation, intStartAddress, intLength, False)
        ElseIf g_sProtocol = "RTU" Then
            strModbus = modModbusRTU.Modbus03H_RTU(g_iStation, intStartAddress, intLength, False)
        ElseIf g_sProtocol = "ASCII" Then
            strModbus = modModbusASCII.Modbus03H_ASCII(g_iStation, intStartAddress, intLength, False)
        End If

        ' Disconnection is handled before the generic failure check, so that case shows no
        ' message.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse strModbus = "" Then
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Exit Sub
        Else
            ' Register n of the reply occupies characters 4n+1 to 4n+4.
            strHexTmp = Mid(strModbus, 1, 4)

            If strHexTmp = "0000" Then
                cboCode0.Text = "2~10 V"
                m_iInputTypeCode0 = 0
            Else
                cboCode0.Text = "0~10 V"
                m_iInputTypeCode0 = 1
            End If

            strHexTmp = Mid(strModbus, 5, 4)

            If strHexTmp = "0000" Then
                cboCode1.Text = "2~10 V"
                m_iInputTypeCode1 = 0
            Else
                cboCode1.Text = "0~10 V"
                m_iInputTypeCode1 = 1
            End If

            strHexTmp = Mid(strModbus, 9, 4)

            ' RTD values outside 0 to 3 leave the combo box text unchanged.
            If GetHexValue(strHexTmp) = 0 Then
                cboCode2.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strHexTmp) = 1 Then
                cboCode2.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strHexTmp) = 2 Then
                cboCode2.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strHexTmp) = 3 Then
                cboCode2.Text = "PT-1000 α=0.003916"
            End If

            strHexTmp = Mid(strModbus, 13, 4)

            If GetHexValue(strHexTmp) = 0 Then
                cboCode3.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strHexTmp) = 1 Then
                cboCode3.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strHexTmp) = 2 Then
                cboCode3.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strHexTmp) = 3 Then
                cboCode3.Text = "PT-1000 α=0.003916"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rereads only the output types, without the pre-handling check or buffer clearing done by
    ''' cmdRestoreCode_Click.
    ''' </summary>
    Private Sub cmdRestoreCodeOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCodeOutput.Click
        Call ReadAQType(True)
    End Sub

    ''' <summary>
    ''' Writes the two output-type registers at 0x50 with function 10; for example, 2~10 V then 0~10
    ''' V sends "00000001". It runs from its own button and at the end of cmdUpdateCode_Click.
    ''' </summary>
    Private Sub cmdUpdateCodeOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCodeOutput.Click
        Dim strModbus As String
        Dim strCheckData As String = ""
        Dim strModuleData As String = ""
        Dim iDOValue(10) As String
        Dim strModuleType As String = ""

        ReDim iDOValue(10)

        If cboCodeOut0.Text = "2~10 V" Then   '0
            strModuleType = "0000"
        ElseIf cboCodeOut0.Text = "0~10 V" Then  '1
            strModuleType = "0001"
        End If

        If cboCodeOut1.Text = "2~10 V" Then     '0
            strModuleType = strModuleType & "0000"
        ElseIf cboCodeOut1.Text = "0~10 V" Then    '1
            strModuleType = strModuleType & "0001"
        End If

        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus10H_TCP(g_iStation, CInt(&H50), 2, strModuleType)
        Else
            strModbus = modModbusRTU.Modbus10H_RTU(g_iStation, CInt(&H50), 2, strModuleType)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage = "OK" AndAlso strModbus <> "" Then
            'Fall through
        Else
            Call ClearDIDOForTimeout("Disconnected")

            Call modOperation.SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        Call modOperation.SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    ''' <summary>
    ''' Reads the two output-type registers at 0x50. Exactly "0000" selects 2~10 V and anything else
    ''' selects 0~10 V, and the matching m_iOutputTypeCode field is stored.
    ''' </summary>
    Private Sub ReadAQType(ByVal flgAlarm As Boolean)
        Dim strModbus As String
        Dim intStartAddress As Integer
        Dim intLength As Integer
        Dim strHexTmp As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        ' Also returns silently when ReadAIType has just failed, because g_strErrMessage is no
        ' longer "OK".
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        strModbus = ""

        intStartAddress = &H50
        intLength = 2
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"

        If _useTcp = True Then
            strModbus = modModbusTCP.Modbus03H_TCP(g_iStation, intStartAddress, intLength, False)
        ElseIf g_sProtocol = "RTU" Then
            strModbus = modModbusRTU.Modbus03H_RTU(g_iStation, intStartAddress, intLength, False)
        ElseIf g_sProtocol = "ASCII" Then
            strModbus = modModbusASCII.Modbus03H_ASCII(g_iStation, intStartAddress, intLength, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call modOperation.RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse strModbus = "" Then
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            Exit Sub
        Else
            strHexTmp = Mid(strModbus, 1, 4)
            If strHexTmp = "0000" Then
                cboCodeOut0.Text = "2~10 V"
                m_iOutputTypeCode0 = 0
            Else
                cboCodeOut0.Text = "0~10 V"
                m_iOutputTypeCode0 = 1
            End If
            strHexTmp = Mid(strModbus, 5, 4)
            If strHexTmp = "0000" Then
                cboCodeOut1.Text = "2~10 V"
                m_iOutputTypeCode1 = 0
            Else
                cboCodeOut1.Text = "0~10 V"
                m_iOutputTypeCode1 = 1
            End If

        End If

    End Sub

End Class
