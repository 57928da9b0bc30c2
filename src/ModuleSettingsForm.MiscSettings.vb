' Reads and writes a set of signed offset values for the selected module over Modbus and shows
' them as two-decimal text in the txtAIOffset boxes. ReadMisc reads four registers starting at 225
' and splits the reply into 4-hex-digit groups, which GetReadValue turns from 16-bit
' two's-complement hundredths into display text; GetWriteValue does the reverse.
' cmdUpdateMisc_Click refuses to write while isInNormalMode sees "0001", checks every box, writes
' all values in one function-10H request and then reads them back. The globals g_strErrMessage,
' g_sProtocol and g_iStation carry link state between calls, and a disconnected COM port leads to
' RemoveModuleNodes on g_SelectedNode.
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean

        If g_sGartatiaKey = "GartatiaKey" Then
            Return False
        End If

        Dim strCommand As String
        Dim strText As String
        Dim i As Integer

        ' A failure left over from an earlier call stops the read before any traffic, so
        ' g_strErrMessage must be "OK" on entry.
        If g_strErrMessage <> "OK" Then
            ReadMisc = False
            Exit Function
        End If

        strCommand = ""
        If g_sProtocol = "RTU" Then
            strCommand = Modbus03H_RTU(g_iStation, 225, 4, False)

        ElseIf g_sProtocol = "ASCII" Then
            strCommand = Modbus03H_ASCII(g_iStation, 225, 4, False)
        End If

        ' Checking for the exact disconnect text first means a lost port drops the module's nodes
        ' without showing the alarm box below.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            ReadMisc = False
            Exit Function
        End If

        If g_strErrMessage <> "OK" OrElse strCommand = "" Then
            ' flgAlarm only decides whether the user sees a message; the timeout cleanup runs
            ' either way.
            Call ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm = True Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1, "ATC")
            End If
            ReadMisc = False
            Exit Function
        End If

        Dim sTempText As String
        ' Each register takes four hex characters, so box i reads characters i*4+1 to i*4+4 of the
        ' reply.
        For i = 0 To UBound(txtAIOffset)
            sTempText = Mid(strCommand, i * 4 + 1, 4)
            strText = GetReadValue(sTempText)
            txtAIOffset(i).Text = strText
        Next i

        ReadMisc = True

    End Function

    Private Function GetReadValue(ByVal sHex As String) As String
        Dim iReadValue As Integer = GetHexValue(sHex)

        Dim strValue As String
        Dim iLen As Integer
        ' Values up to 32767 are positive; higher ones are negative in 16-bit two's complement.
        ' The value is in hundredths, so 5 gives "0.05", 42 gives "0.42" and 1234 gives "12.34".
        If iReadValue <= 32767 Then

            strValue = iReadValue
            iLen = Len(CStr(iReadValue))
            If iLen = 1 Then
                strValue = "0" & g_sDecimalSeparator & "0" & strValue
            ElseIf iLen = 2 Then
                strValue = "0" & g_sDecimalSeparator & strValue
            Else
                strValue = CStr(iReadValue \ 100) & g_sDecimalSeparator & Strings.Right(strValue, 2)
            End If

        Else 'negative number
            ' If GetHexValue returns 65386, then 65536 - 65386 = 150, which becomes "1.50" and
            ' then "-1.50".
            iReadValue = 65536 - iReadValue
            strValue = iReadValue
            iLen = Len(CStr(iReadValue))
            If iLen = 1 Then
                strValue = "0" & g_sDecimalSeparator & "0" & strValue
            ElseIf iLen = 2 Then
                strValue = "0" & g_sDecimalSeparator & strValue
            Else
                strValue = CStr(iReadValue \ 100) & g_sDecimalSeparator & Strings.Right(strValue, 2)
            End If
            strValue = "-" & strValue
        End If

        GetReadValue = strValue

    End Function

    Private Sub cmdUpdateMisc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateMisc.Click

        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        Dim strCommand As String
        Dim strValue As String
        Dim i As Integer
        Dim iOffset As Integer

        ' A result of 0 from CommandButtonPreHandle cancels the click before any device access.
        If CommandButtonPreHandle(TimerSearch) = 0 Then Exit Sub
        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        For iOffset = 0 To UBound(txtAIOffset)
            If Not IsNumeric(txtAIOffset(iOffset).Text) Then
                txtAIOffset(iOffset).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1, "ATC")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        ' This runs only after the numeric pass, so CDbl here sees numeric text only.
        For iOffset = 0 To UBound(txtAIOffset)
            ' 327.67 is the largest magnitude whose hundredths still fit in a signed 16-bit
            ' register.
            If CDbl(txtAIOffset(iOffset).Text) < -327.67 OrElse CDbl(txtAIOffset(iOffset).Text) > 327.67 Then
                txtAIOffset(iOffset).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton1, "ATC")
                Me.Cursor = System.Windows.Forms.Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        strCommand = ""
        ' On Error Resume Next lets a failed buffer discard be caught through Err.Number instead
        ' of an exception.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                Call ComIsDisconnected()
                Exit Sub
            End If
        End If
        For i = 0 To UBound(txtAIOffset)
            ' Text is converted to Single through GetWriteValue's parameter; the payload is four
            ' hex characters per box, in box order.
            strCommand = strCommand & GetWriteValue(txtAIOffset(i).Text)
        Next i
        strValue = Modbus10H_RTU(0, 225, 4, strCommand)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If

        If g_strErrMessage <> "OK" OrElse strValue = "" Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' There is a 100 ms pause between a successful write and the read-back.
        System.Threading.Thread.Sleep(100)

        ' The read-back refills the boxes with the device's stored values and shows no alarm of
        ' its own.
        ReadMisc(False)

        SettingForUpdateOK((g_strUpdateSuccess & Space(6)), MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, TimerSearch, True)

    End Sub

    Private Function GetWriteValue(ByVal sngWrite As Single) As String

        Dim iWrite As Integer
        ' Non-negative input is sent as hundredths, so 1.5 gives 150 and "0096". Negative input is
        ' made positive and subtracted from 65536, so -1.5 gives 65386 and "FF6A".
        If sngWrite >= 0 AndAlso sngWrite <= 327.67 Then
            iWrite = CInt(sngWrite * 100)
        Else
            sngWrite *= -1
            iWrite = CInt(sngWrite * 100)
            iWrite = CInt(&H10000 - iWrite)
        End If
        ' Padding with "000" and then keeping the right four characters always yields exactly four
        ' hex digits.
        GetWriteValue = Strings.Right("000" & Hex(iWrite), 4)

    End Function

    Private Function isInNormalMode() As Boolean
        Dim strCommand As String
        If g_sProtocol = "RTU" Then
            strCommand = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            strCommand = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If
        ' Any other reply, including an empty one after a failed read, counts as not in normal
        ' mode.
        Return IIf(strCommand = "0001", True, False)
    End Function

    Private Function isInitMode() As Boolean
        Dim strCommand As String
        If g_sProtocol = "RTU" Then
            strCommand = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            strCommand = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If
        ' An empty reply means the read failed, so the user sees the error and the result is
        ' False, the same as for normal mode.
        If strCommand = "" Then
            SettingForUpdateOK(g_strErrMessage & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        ElseIf strCommand = "0001" Then
            SettingForUpdateOK(LoadLangString("0922") & Space(6), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TimerSearch, True)
            Return False
        End If
        Return True
    End Function

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub
End Class
