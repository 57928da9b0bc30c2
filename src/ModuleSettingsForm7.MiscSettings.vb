' Reads and writes the CJC value, the CJC offset and the txtAIOffset values held in a module's
' registers from 221 onward, over Modbus TCP, RTU or ASCII. Values travel as signed 16-bit words
' scaled by 100. GetReadValue turns a 4-hex-digit word into text with two decimals, and
' GetWriteValue turns text back into a word. The restore button fills the boxes through ReadMisc.
' The update button validates the boxes, writes register 224 and then registers 225 onward, and
' reads everything back through ReadMisc. All paths rely on the shared g_strErrMessage, which must
' read "OK" before a read or write counts as successful.
Imports System.Threading

Partial Public Class ModuleSettingsForm7
    Inherits System.Windows.Forms.Form

    'Only allow ", -, 0 to 9" for cell input   
    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress

        ' Lets the decimal separator, minus, backspace (code 8) and digits 0-9 (codes 48-57)
        ' through, and replaces anything else with Chr(0) so the keystroke is dropped. The
        ' position and count of the separator and minus are not checked, so text such as "1-2" can
        ' still be typed; the IsNumeric test in cmdUpdateMisc_Click catches it later.
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            ' Exit Sub leaves the minus key as typed, the same result as the empty
            ' decimal-separator branch above.
            Exit Sub

        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

            'Do Nothing

        Else
            e.KeyChar = Chr(0)

        End If

    End Sub
    ''' <summary>
    ''' Same filter as txtAIOffset0_KeyPress. The handlers for boxes 2 to 7 repeat it, so any change
    ''' to the allowed keys has to be made in every one of them.
    ''' </summary>
    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then
        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset4.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset5.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset6.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txtAIOffset7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset7.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57) Then

        Else
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub cmdRestoreMisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        Dim success As Boolean

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub
        ' On Error Resume Next makes a failed buffer discard on a lost COM port show up in
        ' Err.Number instead of raising. This early exit also skips SettingParams.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected() 'Change UI in Frmain
                Exit Sub
            End If
        End If

        ' Passing False stops ReadMisc from showing its own error box. SettingParams runs whatever
        ' the result, and the information box appears only on success.
        success = ReadMisc(False)
        Call SettingParams(TimerSearch)
        If Not success Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation, "DRADETO")
    End Sub

    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
        Dim sData, str As String
        Dim i As Integer

        ' When g_sGartatiaKey holds this literal, the function leaves at once and returns the
        ' default False.
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Function
        End If

        ' An earlier call that left g_strErrMessage other than "OK" makes this read fail without
        ' touching the port.
        If g_strErrMessage <> "OK" Then
            ReadMisc = False
            Exit Function
        End If

        sData = ""
        ' Reads 12 registers starting at 221, giving 48 hex characters, 4 per register. On the
        ' serial path, if g_sProtocol is neither RTU nor ASCII, sData stays empty and the timeout
        ' branch below handles it.
        If _useTcp Then
            sData = Modbus03H_TCP(g_iStation, 221, 12, False)
        Else
            If g_sProtocol = "RTU" Then
                sData = Modbus03H_RTU(g_iStation, 221, 12, False)
            ElseIf g_sProtocol = "ASCII" Then
                sData = Modbus03H_ASCII(g_iStation, 221, 12, False)
            End If
        End If

        ' A COM disconnect passes g_SelectedNode to RemoveModuleNodes and skips the timeout
        ' handling.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Return False
        End If

        If g_strErrMessage <> "OK" OrElse sData = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            Return False
        End If

        ' Characters 1-4 are register 221 (CJC). Characters 5-12, registers 222 and 223, are
        ' skipped. Characters 13-16 are register 224, the CJC offset that cmdUpdateMisc_Click
        ' writes.
        str = Mid(sData, 1, 4)
        txtCJC.Text = GetReadValue(str)

        str = Mid(sData, 13, 4)
        txtCJCOffset.Text = GetReadValue(str)

        'AI Offset
        For i = 0 To UBound(txtAIOffset)
            ' Box i maps to register 225+i, starting at character 17. For example, i=0 reads
            ' characters 17-20 and i=7 reads 45-48, the last of the 12 registers read.
            str = Mid(sData, i * 4 + 17, 4)
            txtAIOffset(i).Text = GetReadValue(str)
        Next i

        ReadMisc = True
    End Function

    Private Sub ReadCJC()
        Dim sData As String

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        sData = ""
        ' Reads only register 221 and refreshes only txtCJC. Unlike ReadMisc, it does not test for
        ' a COM disconnect and returns silently on any failure.
        If _useTcp Then
            sData = Modbus03H_TCP(g_iStation, 221, 1, False)
        Else
            If g_sProtocol = "RTU" Then
                sData = Modbus03H_RTU(g_iStation, 221, 1, False)
            ElseIf g_sProtocol = "ASCII" Then
                sData = Modbus03H_ASCII(g_iStation, 221, 1, False)
            End If
        End If

        If g_strErrMessage <> "OK" OrElse sData = "" Then
            Exit Sub
        End If

        txtCJC.Text = GetReadValue(sData)
    End Sub
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim str As String
        Dim decValue, iTemp As Integer

        str = sHex
        ' The word is treated as signed 16-bit. Values up to 32767 are positive; above that, 65536
        ' minus the value gives the magnitude. The text shown is the value divided by 100 with two
        ' decimals.
        decValue = CLng(GetHexValue(str))

        If decValue <= 32767 Then
            str = CStr(decValue)
            iTemp = Len(CStr(decValue))
            ' Pads to two decimals. For example, 5 becomes 0.05, 0 becomes 0.00 and 42 becomes
            ' 0.42. Hex 04D2 is 1234, which becomes 12 (from 1234 \ 100) and the last two digits
            ' 34, giving 12.34.
            If iTemp = 1 Then
                str = "0" & g_sDecimalSeparator & "0" & str

            ElseIf iTemp = 2 Then
                str = "0" & g_sDecimalSeparator & str
            Else
                str = CStr(decValue \ 100) & g_sDecimalSeparator & Strings.Right(str, 2)
            End If

        Else
            ' For example, hex FFFB is 65531, so 65536 - 65531 = 5 and the result is -0.05. Hex
            ' 8000 gives 32768 and -327.68.
            decValue = 65536 - decValue
            str = CStr(decValue)
            iTemp = Len(CStr(decValue))

            If iTemp = 1 Then
                str = "0" & g_sDecimalSeparator & "0" & str

            ElseIf iTemp = 2 Then
                str = "0" & g_sDecimalSeparator & str
            Else
                str = CStr(decValue \ 100) & g_sDecimalSeparator & Strings.Right(str, 2)
            End If
            str = "-" & str
        End If

        GetReadValue = str

    End Function

    Private Sub cmdUpdateMisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
        Dim i, iData As Integer
        Dim str As String
        Dim sData As String

        If Not CommandButtonPreHandle(TimerSearch) Then Exit Sub

        ' Writing is refused while isInNormalMode returns True.
        If isInNormalMode() Then
            Call SettingForUpdateOK(LoadLangString("0922"), vbExclamation, TimerSearch, True)
            Exit Sub
        End If
        'check data input is empty or words
        If Not IsNumeric(txtCJCOffset.Text) Then
            ' Each failed check focuses the bad box, resets the cursor and re-enables TimerSearch
            ' before leaving, so nothing is written unless every box passes.
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "DRADETO")
            Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For i = 0 To UBound(txtAIOffset, 1)
            If Not IsNumeric(txtAIOffset(i).Text) Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "DRADETO")
                Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

        'Check if the data input are out of range -20~75,-327.67~327.67
        If CDbl(txtCJCOffset.Text) < -20 OrElse CDbl(txtCJCOffset.Text) > 75 Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9034") & " -20 ~ 75" & Space(6), vbExclamation, "DRADETO")
            Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For i = 0 To UBound(txtAIOffset, 1)
            ' The ±327.67 limit keeps value × 100 within ±32767, the signed 16-bit range that
            ' GetWriteValue and GetReadValue handle.
            If CDbl(txtAIOffset(i).Text) < -327.67 OrElse CDbl(txtAIOffset(i).Text) > 327.67 Then
                txtAIOffset(i).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), vbExclamation, "DRADETO")
                Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next i

        sData = ""
        ' On Error Resume Next stays in effect for the rest of this handler, so later runtime
        ' errors are passed over rather than raised.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected() 'Change UI in Frmain
                Exit Sub
            End If
        End If

        ' The CJC offset is scaled by 100 and sent as decimal text; for example, -2.5 becomes
        ' "-250". Writes address station 0, not the g_iStation used by the reads.
        iData = CInt(CSng(txtCJCOffset.Text) * 100)

        ' Any protocol other than ASCII takes the RTU path here, unlike the reads, which check for
        ' RTU explicitly.
        If _useTcp Then
            str = Modbus06H_TCP(0, 224, CStr(iData), False)
        ElseIf g_sProtocol = "ASCII" Then
            str = Modbus06H_ASCII(0, 224, CStr(iData), False)
        Else
            str = Modbus06H_RTU(0, 224, CStr(iData), False)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse str = "" Then
            ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Builds one hex string with 4 characters per box. The register count 8 passed to
        ' Modbus10H must match the number of boxes.
        For i = 0 To UBound(txtAIOffset, 1)
            sData = sData & GetWriteValue(CSng(txtAIOffset(i).Text))
        Next i

        'write Ai Offset
        If _useTcp Then
            str = Modbus10H_TCP(0, 225, 8, sData)
        ElseIf g_sProtocol = "ASCII" Then
            str = Modbus10H_ASCII(0, 225, 8, sData)
        Else
            str = Modbus10H_RTU(0, 225, 8, sData)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse str = "" Then
            ClearDIDOForTimeout("Disconnected")
            Call SettingForTimeout(g_strErrMessage, vbExclamation, TimerSearch, True)
            Exit Sub
        End If

        ' After a 100 ms pause, ReadMisc refreshes the boxes from the device. Its result is not
        ' checked, so the success message follows either way.
        Thread.Sleep(100)
        Call ReadMisc(False)
        Call SettingForUpdateOK(g_strUpdateSuccess & Space(6), vbInformation, TimerSearch, True)
    End Sub
    'Get the correct value to write
    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim iData As Integer

        ' Positive values are scaled by 100. A negative value becomes 65536 minus its scaled
        ' magnitude; for example, -0.05 gives 5 and then 65531, hex FFFB. CInt rounds to the
        ' nearest integer, so Single error such as 1233.9999 for 12.34 still yields 1234.
        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            iData = CInt(sngWrite * 100)
        Else
            sngWrite = -1 * sngWrite
            iData = CInt((sngWrite) * 100)
            iData = 65536 - iData
        End If

        ' Left-pads with zeros and keeps the last four hex digits. For example, 1234 is hex 4D2,
        ' which gives 04D2.
        GetWriteValue = Strings.Right("000" & Hex(iData), 4)

    End Function

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Keeps m_iSelectedTabIndex equal to the tab currently shown.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub

    'Copy serial number to clipboard
    Private Sub lblSerialNumber_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim str As String
        'copy to clipboard
        str = lblSerialNumber.Text
        ' Dashes are removed before copying. The empty check matters because Clipboard.SetText
        ' throws on an empty string, for example when the label holds only "-".
        str = Replace(str, "-", "")
        If Not String.IsNullOrEmpty(str) Then
            Clipboard.SetText(str)
        End If
    End Sub

End Class
