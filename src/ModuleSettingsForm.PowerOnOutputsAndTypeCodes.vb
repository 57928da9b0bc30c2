' Reads and writes a module's output settings and type codes over Modbus on the serial port.
' Restore buttons read values from the device into the form's buttons, text boxes and combo boxes.
' Update buttons rebuild register data from those controls, write it back and compare each reply.
' The output buttons' Tag values are shared state: ReadPODO sets them and cmdUpdatePODO reads them
' back. Every device call reports through the global g_strErrMessage; the disconnect text removes
' the module node, and other failures go through the timeout handlers. Input type codes sit at
' registers 64–67 and output type codes at 80–81, and cmdUpdateCode writes the inputs before
' calling cmdUpdateCodeOutput for the outputs.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports Microsoft.Win32
Imports System.Data.OleDb

Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-reads the output bits and the two output values into the form. SettingParams runs whether
    ''' or not the read worked. A False result has already raised its own alarm because flgAlarm is
    ''' True, so only success gets a message here.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgTimeout As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' Under On Error Resume Next a failing discard call does not throw. Err.Number is checked
        ' afterwards, and any nonzero value is treated as a lost COM port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgTimeout = ReadPODO(True)
        SettingParams(TimerSearch)
        If flgTimeout = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Norvex")
    End Sub

    ''' <summary>
    ''' Writes the output bits held in the buttons' Tag values with function 0F, then the two output
    ''' values to registers 32 and 33 with function 06. Each reply is compared with its expected
    ''' echo, and the first mismatch stops the sequence, so the later writes are skipped.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim lDAValue As Integer
        Dim i, k As Integer
        Dim DIOData() As String
        Dim strDODI, strTemp, strResult, strTemp1, strTemp2 As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        strDODI = ""
        strTemp = ""
        ReDim DIOData(10)

        On Error Resume Next

        k = 0
        ' Each Tag is prepended, so output 0 becomes the rightmost bit. For example, tags 1, 1, 0
        ' build "1", then "11", then "011". A Tag other than "0" or "1" adds no bit and shifts
        ' every later bit.
        For i = 0 To m_iDO - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                strTemp = "0" & strTemp

            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                strTemp = "1" & strTemp
            End If
        Next
        ' Only one chunk is built, so k is always 1. DIOData(1) gets the hex of the bits with "00"
        ' prepended; six outputs, for example, become eight bits. DIOData(2) is set to "0", and
        ' the other entries are never assigned, so strDODI is "0" followed by that hex.
        k = k + 1
        DIOData(k) = BinToHex("00" & strTemp)
        If k Mod 2 = 1 Then
            DIOData(k + 1) = "0"
        End If
        strDODI = DIOData(2) & DIOData(1) & DIOData(4) & DIOData(3) & DIOData(6) & DIOData(5) & DIOData(8) & DIOData(7) & DIOData(10) & DIOData(9)

        strResult = Modbus0FH_RTU(0, 32, m_iDO, strDODI)
        ' The 0F reply is expected to echo the start address and the count as four hex digits
        ' each. With six outputs this is "0020" & "0006" = "00200006".
        strTemp2 = VB.Right("000" & Hex(32), 4) & VB.Right("000" & Hex(m_iDO), 4)

        ' The disconnect check comes before the echo comparison, so a lost port removes the module
        ' node instead of reporting a timeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strResult <> strTemp2 Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        Else
            System.Threading.Thread.Sleep(10)
        End If
        'Modbus06H_RTU AO offset******

        txtAQ0POAO.Text = Val(txtAQ0POAO.Text)
        txtAQ1POAO.Text = Val(txtAQ1POAO.Text)
        ' Both fields are normalised through Val and capped at 4000 before sending. For example,
        ' "4500" becomes "4000" and "12abc" becomes 12.
        If Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Text = "4000"
        End If
        If Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Text = "4000"
        End If


        lDAValue = CInt(txtAQ0POAO.Text)

        strTemp1 = CStr(lDAValue)
        ' The expected echo is the decimal text turned into four hex digits: 4000 gives "FA0",
        ' padded to "0FA0".
        strTemp2 = VB.Right("000" & Hex(strTemp1), 4)

        System.Threading.Thread.Sleep(10)
        ' The value goes out as decimal text, and a reply that differs from the hex echo counts as
        ' a failure.
        strResult = Modbus06H_RTU(0, 32, strTemp1, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strResult <> strTemp2 Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        'Modbus06H_RTU AO offset******
        lDAValue = CInt(txtAQ1POAO.Text)

        strTemp1 = CStr(lDAValue)
        strTemp2 = VB.Right("000" & Hex(strTemp1), 4)

        System.Threading.Thread.Sleep(10)
        ' The second value follows the same steps at register 33.
        strResult = Modbus06H_RTU(0, 33, strTemp1, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If strResult <> strTemp2 Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If
        System.Threading.Thread.Sleep(10)
        ' Success is reported only after all three writes returned their expected echoes.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads the output bits (function 01), then two registers (function 03), both starting at
    ''' address 32, using RTU or ASCII framing per g_sProtocol. It fills the buttons and text boxes
    ''' and returns True. It returns False on a failed read and, when flgAlarm is True, clears the
    ''' display and shows the error. The early exits at the top leave the default False.
    ''' </summary>
    Private Function ReadPODO(ByVal flgAlarm As Boolean) As Boolean
        Dim strData, strResult As String
        Dim strTemp, strTemp1, strTemp2 As String
        Dim DIOData() As String
        Dim i As Integer

        ' When g_sGartatiaKey equals "GartatiaKey", the method returns without any bus
        ' traffic.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        ' An error left pending by an earlier call also skips all reads.
        If g_strErrMessage <> "OK" Then Exit Function

        strResult = ""

        ReDim DIOData(m_iDO - 1)
        ' g_sLog gets four characters of the group box caption, starting at its second character,
        ' followed by the step name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO1"

        If g_sProtocol = "RTU" Then
            ' If g_sProtocol is neither value, strResult stays "" and the check below treats it as
            ' a failed read.
            strResult = Modbus01H_RTU(g_iStation, 32, m_iDO, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResult = Modbus01H_ASCII(g_iStation, 32, m_iDO, False)
        End If

        System.Threading.Thread.Sleep(g_iDelay)
        ' The stop flag returns True without updating any control, so the restore handler still
        ' shows its success box.
        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If (g_strErrMessage = "OK") And (strResult <> "") Then
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Norvex")
            End If
            ReadPODO = False
            Exit Function
        End If

        ' Each byte's binary text is reversed so that character i+1 is read as output i below.
        ' With more than eight outputs, the first two hex characters give outputs 0–7 and only
        ' four bits of the second byte are kept. For example, m_iDO = 12 yields 8 + 4 = 12
        ' characters.
        If m_iDO <= 8 Then
            strResult = HexToBin(strResult)
            strResult = Reverse(strResult)

        Else
            strTemp1 = Mid(strResult, 1, 2)
            strTemp2 = Mid(strResult, 3, 2)
            strTemp1 = HexToBin(strTemp1)
            strTemp1 = Reverse(strTemp1)
            strTemp2 = HexToBin(strTemp2)
            strTemp2 = VB.Left(Reverse(strTemp2), 4)

            strResult = strTemp1 & strTemp2
        End If

        'Read the bit status of DO 
        For i = 0 To m_iDO - 1
            ' A "0" shows image 5 and a "1" image 4 of the main form's list. The Tag keeps the
            ' same digit so cmdUpdatePODO can rebuild the bits.
            DIOData(i) = Mid$(strResult, i + 1, 1)
            If DIOData(i) = "0" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdPowerOnDO(i).Tag = "0"
            ElseIf DIOData(i) = "1" Then
                cmdPowerOnDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdPowerOnDO(i).Tag = "1"
            End If
        Next i

        'Modbus03H_RTU offset******
        strResult = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadPODO2"

        If g_sProtocol = "RTU" Then
            ' The two registers come back as four hex characters each. For example, "0FA0" is
            ' shown as 4000.
            strResult = Modbus03H_RTU(g_iStation, 32, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResult = Modbus03H_ASCII(g_iStation, 32, 2, False)
        End If
        If g_flgStopQuerying = True Then
            ReadPODO = True
            Exit Function
        End If

        If (g_strErrMessage = "OK") And (strResult <> "") Then
            strTemp1 = Mid(strResult, 1, 4)
            txtAQ0POAO.Text = Val("&H" & strTemp1)
            strTemp1 = Mid(strResult, 5, 4)
            txtAQ1POAO.Text = Val("&H" & strTemp1)
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm = True Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Norvex")
            End If
            ReadPODO = False
            Exit Function
        End If
        ReadPODO = True
    End Function

    ''' <summary>
    ''' Reads the input type codes and then the output type codes. The read status is captured
    ''' before SettingParams runs, so the success box depends only on the two reads.
    ''' </summary>
    Private Sub cmdRestoreCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCode.Click

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Both reads raise a message box on failure. Each read exits when g_strErrMessage is not
        ' "OK", so an error in the first read also skips the second and shows one alarm.
        ReadAIType(True)
        ReadAQType(True)
        Dim flgReadOK As Boolean = (g_strErrMessage = "OK")
        SettingParams(TimerSearch)
        If flgReadOK = False Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Norvex")
    End Sub

    ''' <summary>
    ''' Writes the four input type codes to registers 64–67 with function 10, then hands off to
    ''' cmdUpdateCodeOutput. That handler writes the output codes and shows the single success
    ''' message. isInitMode must return True before anything is sent.
    ''' </summary>
    Private Sub cmdUpdateCode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCode.Click

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim strData As String
        Dim iDelayTime As Integer
        Dim strTemp, strTemp1, strTemp2, strResult, strValue As String
        Dim PODOData() As String
        Dim i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If isInitMode() = False Then Exit Sub

        strData = ""
        strTemp = ""
        ReDim PODOData(10)

        strTemp1 = ""

        iDelayTime = Delay(g_iBaudRate)
        If iDelayTime < 10 Then iDelayTime = 10


        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Each channel adds one four-digit register value. A combo text that matches none of the
        ' listed choices adds nothing, leaving strTemp1 shorter than the 16 characters four
        ' registers need.
        If cboCode0.Text = "4~20 mA" Then
            strTemp1 = "0000"
        ElseIf cboCode0.Text = "0~20 mA" Then
            strTemp1 = "0001"
        End If
        If cboCode1.Text = "4~20 mA" Then
            strTemp1 = strTemp1 & "0000"
        ElseIf cboCode1.Text = "0~20 mA" Then
            strTemp1 = strTemp1 & "0001"
        End If

        ' PT-1000 is tested first because the first six characters of "PT-1000 ..." are "PT-100",
        ' so the PT-100 test would also match it. Codes are 0 for PT-100 0.00385, 1 for PT-100
        ' 0.003916, 2 for PT-1000 0.00385 and 3 for PT-1000 0.003916, the same mapping ReadAIType
        ' decodes.
        If Mid(cboCode2.Text, 1, 7) = "PT-1000" Then
            ' The longer coefficient is matched on eight trailing characters and the shorter one
            ' on seven.
            If VB.Right(cboCode2.Text, 8) = "0.003916" Then
                strTemp1 = strTemp1 & "0003"
            ElseIf VB.Right(cboCode2.Text, 7) = "0.00385" Then
                strTemp1 = strTemp1 & "0002"
            End If
        ElseIf Mid(cboCode2.Text, 1, 6) = "PT-100" Then
            If VB.Right(cboCode2.Text, 8) = "0.003916" Then
                strTemp1 = strTemp1 & "0001"
            ElseIf VB.Right(cboCode2.Text, 7) = "0.00385" Then
                strTemp1 = strTemp1 & "0000"
            End If
        End If

        If Mid(cboCode3.Text, 1, 7) = "PT-1000" Then
            If VB.Right(cboCode3.Text, 8) = "0.003916" Then
                strTemp1 = strTemp1 & "0003"
            ElseIf VB.Right(cboCode3.Text, 7) = "0.00385" Then
                strTemp1 = strTemp1 & "0002"
            End If
        ElseIf Mid(cboCode3.Text, 1, 6) = "PT-100" Then
            If VB.Right(cboCode3.Text, 8) = "0.003916" Then
                strTemp1 = strTemp1 & "0001"
            ElseIf VB.Right(cboCode3.Text, 7) = "0.00385" Then
                strTemp1 = strTemp1 & "0000"
            End If
        End If
        ' For example, "4~20 mA", "0~20 mA", "PT-100 α=0.00385" and "PT-1000 α=0.003916" give
        ' "0000000100000003".
        strTemp = Modbus10H_RTU(g_iStation, 64, 4, strTemp1)

        System.Threading.Thread.Sleep(500)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        ' A non-OK status or an empty reply takes the timeout path and skips the output-code
        ' write.
        If g_strErrMessage = "OK" And strTemp <> "" Then
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        ' The output stage runs only after the input write succeeded, and it receives the same
        ' sender and arguments.
        cmdUpdateCodeOutput_Click(eventSender, eventArgs)

    End Sub

    ''' <summary>
    ''' Reads registers 64–67 and sets the four input combos. Channels 0 and 1 also set
    ''' m_iInputTypeCode0 and m_iInputTypeCode1. It exits at once when the key matches or an error
    ''' is already pending.
    ''' </summary>
    Private Sub ReadAIType(ByVal flgAlarm As Boolean)
        Dim strResult As String
        Dim strTemp As String
        Dim iPos As Integer
        Dim iLen As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        If g_strErrMessage <> "OK" Then Exit Sub

        strResult = ""
        iPos = 64
        iLen = 4
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadAI"

        If g_sProtocol = "RTU" Then
            strResult = Modbus03H_RTU(g_iStation, iPos, iLen, False)
        ElseIf g_sProtocol = "ASCII" Then
            strResult = Modbus03H_ASCII(g_iStation, iPos, iLen, False)
        End If

        ' On a disconnect the node is removed and the routine returns with no alarm and no display
        ' clearing.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode) : Exit Sub

        If g_strErrMessage = "OK" And strResult <> "" Then
        Else
            ' Unlike the other handlers, this passes the error text itself rather than
            ' "Disconnected".
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "Norvex")
            End If
            Exit Sub
        End If
        strTemp = Mid(strResult, 1, 4)

        ' Only "0000" means 4~20 mA; any other value, not just "0001", is shown as 0~20 mA and
        ' stored as 1.
        If strTemp = "0000" Then
            cboCode0.Text = "4~20 mA"
            m_iInputTypeCode0 = 0
        Else
            cboCode0.Text = "0~20 mA"
            m_iInputTypeCode0 = 1
        End If

        strTemp = Mid(strResult, 5, 4)

        If strTemp = "0000" Then
            cboCode1.Text = "4~20 mA"
            m_iInputTypeCode1 = 0
        Else
            cboCode1.Text = "0~20 mA"
            m_iInputTypeCode1 = 1
        End If

        strTemp = Mid(strResult, 9, 4)

        ' A value outside 0–3 leaves the combo text unchanged.
        If GetHexValue(strTemp) = 0 Then
            cboCode2.Text = "PT-100 α=0.00385"
        ElseIf GetHexValue(strTemp) = 1 Then
            cboCode2.Text = "PT-100 α=0.003916"
        ElseIf GetHexValue(strTemp) = 2 Then
            cboCode2.Text = "PT-1000 α=0.00385"
        ElseIf GetHexValue(strTemp) = 3 Then
            cboCode2.Text = "PT-1000 α=0.003916"
        End If

        strTemp = Mid(strResult, 13, 4)

        If GetHexValue(strTemp) = 0 Then
            cboCode3.Text = "PT-100 α=0.00385"
        ElseIf GetHexValue(strTemp) = 1 Then
            cboCode3.Text = "PT-100 α=0.003916"
        ElseIf GetHexValue(strTemp) = 2 Then
            cboCode3.Text = "PT-1000 α=0.00385"
        ElseIf GetHexValue(strTemp) = 3 Then
            cboCode3.Text = "PT-1000 α=0.003916"
        End If
    End Sub

    ''' <summary>
    ''' Reads only the output codes, with no CommandButtonPreHandle call or buffer discard first.
    ''' </summary>
    Private Sub cmdRestoreCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCodeOutput.Click
        ReadAQType(True)
    End Sub

    ''' <summary>
    ''' Writes the two output type codes to registers 80–81. It runs from its own button and as the
    ''' second stage of cmdUpdateCode, and it has no key check or CommandButtonPreHandle call of its
    ''' own.
    ''' </summary>
    Private Sub cmdUpdateCodeOutput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCodeOutput.Click

        Dim strData As String
        Dim iDelayTime As Integer
        Dim strTemp, strTemp1, strResult As String
        Dim PODOData() As String
        Dim i As Integer

        strData = ""
        strTemp = ""
        ReDim PODOData(10)

        strTemp1 = ""

        iDelayTime = Delay(g_iBaudRate)
        If iDelayTime < 10 Then iDelayTime = 10


        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        'Write Input Type to E2 address 80 (50H), AO code.
        If cboCodeOut0.Text = "4~20 mA" Then
            strTemp1 = "0000"
        ElseIf cboCodeOut0.Text = "0~20 mA" Then
            strTemp1 = "0001"
        End If
        If cboCodeOut1.Text = "4~20 mA" Then
            strTemp1 = strTemp1 & "0000"
        ElseIf cboCodeOut1.Text = "0~20 mA" Then
            strTemp1 = strTemp1 & "0001"
        End If

        ' For example, two "0~20 mA" selections send "00010001".
        strTemp = Modbus10H_RTU(g_iStation, 80, 2, strTemp1)

        System.Threading.Thread.Sleep(500)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage = "OK" And strTemp <> "" Then
        Else
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, 48, TimerSearch, True)
            Exit Sub
        End If

        ' Reached only when the write returned OK with a non-empty reply.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), 64, TimerSearch, True)

    End Sub

End Class
