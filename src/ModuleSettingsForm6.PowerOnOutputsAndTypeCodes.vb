' Handles the buttons that read and write a module's power-on digital output states, power-on
' analog output values and analog input/output type codes over Modbus by TCP or serial. ReadPODO
' fills the cmdPowerOnDO buttons' Tag ("0"/"1") and image and the two power-on AO text boxes;
' cmdUpdatePODO reads those Tags and boxes back and writes them from address &H20. ReadAIType and
' ReadAQType fill the type combo boxes from registers &H40 and &H50. cmdUpdateCode writes the
' input types and then calls cmdUpdateCodeOutput_Click for the output types. Every transfer ends
' by checking g_strErrMessage, and a serial-disconnect message removes the module's node.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the power-on outputs in three steps (coils at &amp;H20, AO0 register &amp;H20, AO1
    ''' register &amp;H21) and stops at the first reply that does not match its expected echo. Only
    ''' when all three match is the success message shown. On Error Resume Next means a runtime
    ''' error in any step is skipped rather than raised.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim iAO0, iAO1, iIndex As Integer
        Dim I As Integer
        Dim strPODO As String = ""
        Dim strPODO8bit As String = ""
        Dim strMessage As String
        Dim strSend As String
        Dim strAO As String
        Dim aPODO(10) As String

        On Error Resume Next
        iIndex = 0
        ' Each Tag is prepended, so DO0 ends up as the rightmost bit: Tags 1,0,1,1 for DO0..DO3
        ' build "1101". A Tag that is neither "0" nor "1" adds no bit.
        For I = 0 To _digitalOutputCount - 1
            If cmdPowerOnDO(I).Tag = "0" Then
                strPODO8bit = "0" & strPODO8bit
            ElseIf cmdPowerOnDO(I).Tag = "1" Then
                strPODO8bit = "1" & strPODO8bit
            End If
        Next I

        ' iIndex is always 1 here, so the Mod test below always holds and aPODO(2) becomes "0".
        ' The coil payload is that "0" followed by aPODO(1), and slots 3 to 10 stay Nothing and
        ' add no text.
        iIndex = iIndex + 1
        aPODO(iIndex) = BinToHex("00" & strPODO8bit)

        If iIndex Mod 2 = 1 Then
            aPODO(iIndex + 1) = "0"
        End If

        strPODO = aPODO(2) & aPODO(1) & aPODO(4) & aPODO(3) & aPODO(6) & aPODO(5) & aPODO(8) & aPODO(7) & aPODO(10) & aPODO(9)
        If _useTcp = True Then
            strSend = Modbus0FH_TCP(0, &H20, _digitalOutputCount, strPODO)
        Else
            strSend = Modbus0FH_RTU(0, &H20, _digitalOutputCount, strPODO)
        End If
        System.Threading.Thread.Sleep(50)
        ' Expected echo is the start address and the count, each as four hex digits: 8 outputs
        ' give "0020" & "0008" = "00200008".
        strMessage = VB.Right("000" & Hex(&H20), 4) & VB.Right("000" & Hex(_digitalOutputCount), 4)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strSend <> strMessage Then
            Call ErrHandle()
        Else
            ' Val turns non-numeric text into 0 and the result is written back, so the boxes show
            ' the number that is actually sent. Values above 4000 are cut to 4000.
            txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
            txtAQ1POAO.Text = Val(txtAQ1POAO.Text)
            If Val(txtAQ0POAO.Text) > 4000 Then
                txtAQ0POAO.Text = "4000"
            End If
            If Val(txtAQ1POAO.Text) > 4000 Then
                txtAQ1POAO.Text = "4000"
            End If
            iAO0 = CInt(txtAQ0POAO.Text)
            strAO = iAO0
            ' For 4000, Hex gives "FA0", so the expected echo is "0FA0".
            strMessage = VB.Right("000" & Hex(strAO), 4)
            If _useTcp = True Then
                strSend = Modbus06H_TCP(0, &H20, strAO, False)
            Else
                strSend = Modbus06H_RTU(0, &H20, strAO, False)
            End If
            System.Threading.Thread.Sleep(50)
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
                Exit Sub
            End If
            If strSend <> strMessage Then
                Call ErrHandle()
                Exit Sub
            End If

            iAO1 = CInt(txtAQ1POAO.Text)
            strAO = iAO1
            strMessage = VB.Right("000" & Hex(strAO), 4)
            If _useTcp = True Then
                strSend = Modbus06H_TCP(0, &H21, strAO, False)
            Else
                strSend = Modbus06H_RTU(0, &H21, strAO, False)
            End If
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
                Exit Sub
            End If
            If strSend <> strMessage Then
                Call ErrHandle()
            Else
                Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when both reads succeed or when g_flgStopQuerying is set after a read, False on
    ''' any communication error. The early exit on the g_sGartatiaKey check leaves the default
    ''' return value, False. With flgAlarm set, a failure also clears the display through
    ''' ClearDIDOForTimeout and shows the error text.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim aDO() As String
        Dim strData, strReceive1, strReceive2 As String
        Dim I As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If
        If g_strErrMessage <> "OK" Then
            ReadPODO = False
            Exit Function
        End If

        strData = ""
        ReDim aDO(_digitalOutputCount - 1)
        'Read POs
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"
        If _useTcp = True Then
            strData = Modbus01H_TCP(g_iStation, &H20, _digitalOutputCount, False)
        ElseIf g_sProtocol = "RTU" Then
            strData = Modbus01H_RTU(g_iStation, &H20, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strData = Modbus01H_ASCII(g_iStation, &H20, _digitalOutputCount, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage <> "OK" OrElse strData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "ATC")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Bits are reversed so that character 1 belongs to DO0. Above 8 outputs, the first byte
        ' supplies 8 bits and only the first 4 reversed bits of the second byte are kept. Outputs
        ' beyond the kept characters get an empty string from Mid and keep their current image and
        ' Tag.
        If _digitalOutputCount <= 8 Then
            strData = HexToBin(strData)
            strData = Reverse(strData)
        Else
            strReceive1 = Mid(strData, 1, 2)
            strReceive2 = Mid(strData, 3, 2)
            strReceive1 = HexToBin(strReceive1)
            strReceive1 = Reverse(strReceive1)
            strReceive2 = HexToBin(strReceive2)
            strReceive2 = VB.Left(Reverse(strReceive2), 4)
            strData = strReceive1 & strReceive2
        End If

        For I = 0 To _digitalOutputCount - 1
            aDO(I) = Mid(strData, I + 1, 1)
            If aDO(I) = "0" Then
                ' The Tag written here is what cmdUpdatePODO reads back when building the coil
                ' payload.
                cmdPowerOnDO(I).Image = frmMainMDI.Image16.Images(5) 'OFF
                cmdPowerOnDO(I).Tag = "0"
            ElseIf aDO(I) = "1" Then
                cmdPowerOnDO(I).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(I).Tag = "1"
            End If
        Next I
        'Read AOs
        strData = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"
        If _useTcp = True Then
            strData = Modbus03H_TCP(g_iStation, &H20, 2, False)
        ElseIf g_sProtocol = "RTU" Then
            strData = Modbus03H_RTU(g_iStation, &H20, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            strData = Modbus03H_ASCII(g_iStation, &H20, 2, False)
        End If

        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If g_strErrMessage <> "OK" OrElse strData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                Call ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "ATC")
            End If
            ReadPODO = False
            Exit Function
        Else
            ' Each register is four hex characters: "0FA0" gives 4000 in txtAQ0POAO.
            strReceive1 = Mid(strData, 1, 4)
            txtAQ0POAO.Text = Val("&H" & strReceive1)
            strReceive1 = Mid(strData, 5, 4)
            txtAQ1POAO.Text = Val("&H" & strReceive1)
        End If

        ReadPODO = True
    End Function

    ''' <summary>
    ''' Re-reads both type code sets. ReadAQType exits at once if ReadAIType left an error, so only
    ''' one message is shown. SettingParams runs whatever the result, but the "0512" message appears
    ''' only when the reads ended with "OK".
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCode.Click
        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' An error from discarding the serial buffers is treated as a lost COM port.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        'Restore
        Call ReadAIType(True)

        Call ReadAQType(True)
        Dim flgReadOK As Boolean = (g_strErrMessage = "OK")

        Call SettingParams(TimerSearch)
        If flgReadOK = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "ATC")
    End Sub

    ''' <summary>
    ''' Does nothing unless CommandButtonPreHandle and isInitMode both return True. Writes four
    ''' input type registers from &amp;H40 and, on success, calls cmdUpdateCodeOutput_Click, which
    ''' writes the output types and shows the final message.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCode.Click
        Dim strData, strData2, strSend As String
        Dim sData() As String
        Dim SData32 As String

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        If Not isInitMode() Then Exit Sub

        strData = ""
        strData2 = ""
        ReDim sData(10)
        SData32 = ""

        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Each channel adds four hex characters. A combo text matching no case adds nothing, which
        ' leaves the payload shorter than 16 characters.
        If cboCode0.Text = "4~20 mA" Then
            SData32 = "0000"
        ElseIf cboCode0.Text = "0~20 mA" Then
            SData32 = "0001"
        End If

        If cboCode1.Text = "4~20 mA" Then
            SData32 = SData32 & "0000"
        ElseIf cboCode1.Text = "0~20 mA" Then
            SData32 = SData32 & "0001"
        End If

        ' PT-1000 must be tested before PT-100, because the first 6 characters of "PT-1000…" also
        ' equal "PT-100". The Right lengths 8 and 7 match the lengths of "0.003916" and "0.00385".
        ' Codes: PT-100 0.00385=0, PT-100 0.003916=1, PT-1000 0.00385=2, PT-1000 0.003916=3.
        If Mid(cboCode2.Text, 1, 7) = "PT-1000" Then
            If VB.Right(cboCode2.Text, 8) = "0.003916" Then
                SData32 = SData32 & "0003"
            ElseIf VB.Right(cboCode2.Text, 7) = "0.00385" Then
                SData32 = SData32 & "0002"
            End If
        ElseIf Mid(cboCode2.Text, 1, 6) = "PT-100" Then
            If VB.Right(cboCode2.Text, 8) = "0.003916" Then
                SData32 = SData32 & "0001"
            ElseIf VB.Right(cboCode2.Text, 7) = "0.00385" Then
                SData32 = SData32 & "0000"
            End If
        End If

        If Mid(cboCode3.Text, 1, 7) = "PT-1000" Then
            If VB.Right(cboCode3.Text, 8) = "0.003916" Then
                SData32 = SData32 & "0003"
            ElseIf VB.Right(cboCode3.Text, 7) = "0.00385" Then
                SData32 = SData32 & "0002"
            End If
        ElseIf Mid(cboCode3.Text, 1, 6) = "PT-100" Then
            If VB.Right(cboCode3.Text, 8) = "0.003916" Then
                SData32 = SData32 & "0001"
            ElseIf VB.Right(cboCode3.Text, 7) = "0.00385" Then
                SData32 = SData32 & "0000"
            End If
        End If

        If _useTcp = True Then
            strSend = Modbus10H_TCP(g_iStation, &H40, 4, SData32)
        Else
            strSend = Modbus10H_RTU(g_iStation, &H40, 4, SData32)
        End If
        System.Threading.Thread.Sleep(50)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse strSend = "" Then
            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
        Else
            cmdUpdateCodeOutput_Click(eventSender, eventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Reads four registers from &amp;H40 as 16 hex characters, 4 per channel. For channels 0 and
    ''' 1, any value other than "0000" is shown as 0~20 mA. For channels 2 and 3, a value outside
    ''' 0..3 leaves the combo text unchanged. Type 48 in MsgBox is the exclamation icon.
    ''' </summary>
    Private Sub ReadAIType(ByVal flgAlarm As Boolean)
        Dim strData, strReceive As String
        Dim iAddrBase As Integer
        Dim iLen As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        strData = ""
        iAddrBase = &H40
        iLen = 4
        'Read AIs
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"
        If _useTcp = True Then
            strData = Modbus03H_TCP(g_iStation, iAddrBase, iLen, False)
        ElseIf g_sProtocol = "RTU" Then
            strData = Modbus03H_RTU(g_iStation, iAddrBase, iLen, False)
        ElseIf g_sProtocol = "ASCII" Then
            strData = Modbus03H_ASCII(g_iStation, iAddrBase, iLen, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
        ElseIf g_strErrMessage <> "OK" OrElse strData = "" Then
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), 48, "ATC")
        Else
            strReceive = Mid(strData, 1, 4)
            If strReceive = "0000" Then
                cboCode0.Text = "4~20 mA"
                ' The m_iInputTypeCode fields keep the numeric code (0 or 1) next to the combo
                ' text.
                m_iInputTypeCode0 = 0
            Else
                cboCode0.Text = "0~20 mA"
                m_iInputTypeCode0 = 1
            End If

            strReceive = Mid(strData, 5, 4)
            If strReceive = "0000" Then
                cboCode1.Text = "4~20 mA"
                m_iInputTypeCode1 = 0
            Else
                cboCode1.Text = "0~20 mA"
                m_iInputTypeCode1 = 1
            End If

            strReceive = Mid(strData, 9, 4)
            If GetHexValue(strReceive) = 0 Then
                cboCode2.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strReceive) = 1 Then
                cboCode2.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strReceive) = 2 Then
                cboCode2.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strReceive) = 3 Then
                cboCode2.Text = "PT-1000 α=0.003916"
            End If

            strReceive = Mid(strData, 13, 4)
            If GetHexValue(strReceive) = 0 Then
                cboCode3.Text = "PT-100 α=0.00385"
            ElseIf GetHexValue(strReceive) = 1 Then
                cboCode3.Text = "PT-100 α=0.003916"
            ElseIf GetHexValue(strReceive) = 2 Then
                cboCode3.Text = "PT-1000 α=0.00385"
            ElseIf GetHexValue(strReceive) = 3 Then
                cboCode3.Text = "PT-1000 α=0.003916"
            End If
        End If
    End Sub

    Private Sub cmdRestoreCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCodeOutput.Click
        Call ReadAQType(True)
    End Sub

    ''' <summary>
    ''' Builds two registers for &amp;H50 from the output combos: 4~20 mA and 0~20 mA give
    ''' "00000001". Runs from its own button and at the end of cmdUpdateCode_Click, and shows the
    ''' success or timeout message for both paths.
    ''' </summary>
    Private Sub cmdUpdateCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCodeOutput.Click
        Dim strData, strData2, strSend As String
        Dim sData() As String
        Dim SData16 As String

        strData = ""
        strData2 = ""
        ReDim sData(10)
        SData16 = ""

        If cboCodeOut0.Text = "4~20 mA" Then
            SData16 = "0000"
        ElseIf cboCodeOut0.Text = "0~20 mA" Then
            SData16 = "0001"
        End If

        If cboCodeOut1.Text = "4~20 mA" Then
            SData16 = SData16 & "0000"
        ElseIf cboCodeOut1.Text = "0~20 mA" Then
            SData16 = SData16 & "0001"
        End If

        If _useTcp = True Then
            strSend = Modbus10H_TCP(g_iStation, &H50, 2, SData16)
        Else
            strSend = Modbus10H_RTU(g_iStation, &H50, 2, SData16)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
        ElseIf g_strErrMessage <> "OK" OrElse strSend = "" Then
            Call ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
        Else
            Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ReadAIType for the two output type registers at &amp;H50: "0000" means 4~20 mA and
    ''' any other value means 0~20 mA. Both the combos and m_iOutputTypeCode0/1 are updated.
    ''' </summary>
    Private Sub ReadAQType(ByVal flgAlarm As Boolean)
        Dim strData, strReceive As String
        Dim iAddrBase As Integer
        Dim iLen As Integer

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        strData = ""
        iAddrBase = &H50
        iLen = 2
        'Read AQs
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAQ"
        If _useTcp = True Then
            strData = Modbus03H_TCP(g_iStation, iAddrBase, iLen, False)
        ElseIf g_sProtocol = "RTU" Then
            strData = Modbus03H_RTU(g_iStation, iAddrBase, iLen, False)
        ElseIf g_sProtocol = "ASCII" Then
            strData = Modbus03H_ASCII(g_iStation, iAddrBase, iLen, False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
        ElseIf g_strErrMessage <> "OK" OrElse strData = "" Then
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), 48, "ATC")
        Else
            strReceive = Mid(strData, 1, 4)
            If strReceive = "0000" Then
                cboCodeOut0.Text = "4~20 mA"
                m_iOutputTypeCode0 = 0
            Else
                cboCodeOut0.Text = "0~20 mA"
                m_iOutputTypeCode0 = 1
            End If

            strReceive = Mid(strData, 5, 4)
            If strReceive = "0000" Then
                cboCodeOut1.Text = "4~20 mA"
                m_iOutputTypeCode1 = 0
            Else
                cboCodeOut1.Text = "0~20 mA"
                m_iOutputTypeCode1 = 1
            End If

        End If
    End Sub

End Class
