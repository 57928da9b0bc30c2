' Reads and writes a module's miscellaneous calibration values over Modbus: a cold-junction
' reading, a cold-junction offset and one offset per box in txtAIOffset. ReadMisc fetches a block
' of holding registers starting at 221 and turns each four-hex-digit word into a signed
' two-decimal string through GetReadValue. cmdUpdateMisc_Click checks the text boxes, writes the
' cold-junction offset to register 224 and the input offsets as one block from 225 through
' GetWriteValue, then reads everything back. Both button handlers share the serial port, the
' global protocol, station and error-message strings, and TimerSearch, which they pass to the
' helpers around each exchange. GetIEEE and GetPow rebuild a single-precision value from a string
' of bit characters.
Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sPass is a string of '0'/'1' characters: one sign bit, eight exponent bits, then mantissa
    ''' bits. For example, "0" &amp; "10000000" &amp; "1000…" gives exponent 128 - 127 = 1 and
    ''' mantissa 0.5, so (1 + 0.5) * 2 = 3, returned as "3".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim sSign As String = Mid(sPass, 1, 1)
        Dim sTemp As String = Mid(sPass, 2, 8)
        Dim sTemp2 As String = Mid(sPass, 10)
        Dim sTemp3 As String = BinToHex(Mid(sTemp, 1, 4))
        Dim sTemp4 As String = BinToHex(Mid(sTemp, 5, 4))
        Dim iPow As Integer
        Dim iPowValue As Single
        Dim sngValue As Single
        Dim iCount As Integer
        Dim strValue As String
        Dim sngTemp As Single
        Dim strSplit() As String

        ' The exponent is biased by 127. An all-zero exponent field gives -127, which returns 0 at
        ' once without reading the mantissa.
        iPow = CInt(GetHexValue(sTemp3 & sTemp4) - 127)

        If iPow = -127 Then
            GetIEEE = 0
            Exit Function
        End If

        sngTemp = 0
        ' Mantissa bit n (1-based) adds 2^-n, so "101" adds 0.5 + 0.125 = 0.625 to the implied
        ' leading 1.
        For iCount = 1 To Len(sTemp2)
            If CDbl(Mid(sTemp2, iCount, 1)) = 1 Then
                sngTemp = sngTemp + (1 / GetPow(2, iCount))
            End If
        Next

        iPowValue = GetPow(2, iPow)
        sngValue = (1 + sngTemp) * iPowValue

        If CDbl(sSign) = 1 Then
            sngValue = sngValue * -1
        End If

        strValue = CStr(sngValue)

        ' CStr formats with the current culture, so the split uses g_sDecimalSeparator. The
        ' fraction is cut to at most three digits while any exponent part is kept: "1.23456E-05"
        ' becomes "1.234E-05", and "2.5" stays unchanged.
        If InStr(strValue, g_sDecimalSeparator) > 0 Then
            strSplit = Split(strValue, g_sDecimalSeparator)
            Dim iExp As Integer = InStr(strSplit(1), "E")
            If iExp > 0 Then
                strValue = strSplit(0) & g_sDecimalSeparator & Mid(strSplit(1), 1, Math.Min(iExp - 1, 3)) & Mid(strSplit(1), iExp)
            ElseIf Len(strSplit(1)) > 3 Then
                strValue = strSplit(0) & g_sDecimalSeparator & Mid(strSplit(1), 1, 3)
            Else
                strValue = strSplit(0) & g_sDecimalSeparator & strSplit(1)
            End If
        End If

        GetIEEE = strValue
    End Function

    ''' <summary>
    ''' Computes the power by repeated multiplication and returns a Single. For a negative exponent,
    ''' the loop from -1 down to lExponent + 1 runs |lExponent| - 1 times and the result is then
    ''' inverted. For example, GetPow(2, -3) goes 2 → 4 → 8, then 1/8 = 0.125.
    ''' </summary>
    Private Function GetPow(ByVal lBase As Long, ByVal lExponent As Long) As Single
        Dim i As Long

        If lExponent = 0 Then
            GetPow = 1
            Exit Function
        ElseIf lExponent = 1 Then
            GetPow = lBase
            Exit Function
        End If

        GetPow = lBase
        If lExponent > 0 Then
            For i = 1 To lExponent - 1
                GetPow = GetPow * lBase
            Next i
        Else
            For i = -1 To lExponent + 1 Step -1
                GetPow = GetPow * lBase
            Next i

            GetPow = 1 / GetPow
        End If

    End Function

    ''' <summary>
    ''' Reads the single register 223 and returns True only when the reply is exactly "0001". Any
    ''' protocol other than "RTU" goes through the ASCII path.
    ''' </summary>
    Private Function isInNormalMode() As Boolean
        Dim result As String

        If g_sProtocol = "RTU" Then
            result = Modbus03H_RTU(g_iStation, 223, 1, False)
        Else
            result = Modbus03H_ASCII(g_iStation, 223, 1, False)
        End If
        isInNormalMode = IIf(result = "0001", True, False)
    End Function

    ''' <summary>
    ''' Lets through the decimal separator, the minus sign and backspace (code 8), and cancels every
    ''' other non-digit by setting KeyChar to Chr(0).
    ''' </summary>
    Private Sub txtCJCOffset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCJCOffset.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handlers for txtAIOffset0 through txtAIOffset7 each apply the same character filter as
    ''' txtCJCOffset_KeyPress.
    ''' </summary>
    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress

        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset4.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset5.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset6.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    Private Sub txtAIOffset7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset7.KeyPress
        If e.KeyChar = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        Else
            If Asc(e.KeyChar) <> 8 Then
                If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                    e.KeyChar = Chr(0)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the miscellaneous values from the module and reports success only when ReadMisc
    ''' returns True.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' With On Error Resume Next, a failing buffer discard only sets Err. A nonzero Err.Number
        ' is then treated as a lost COM port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim bRet As Boolean
        bRet = ReadMisc(False)

        ' Runs whether or not the read succeeded, before the early exit, so the timer handling
        ' happens on both paths.
        SettingParams(TimerSearch)

        If bRet = False Then
            Exit Sub
        End If

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub

    ''' <summary>
    ''' flgAlarm decides whether a read failure is also shown in a message box. The return value
    ''' tells callers whether the text boxes were refreshed.
    ''' </summary>
    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
        ' When g_sGartatiaKey equals that literal, the function exits with its default result
        ' False and touches no controls.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        ' An error left over from an earlier exchange blocks the read.
        If g_strErrMessage <> "OK" Then
            ReadMisc = False
            Exit Function
        End If

        Dim strReturn As String
        strReturn = ""

        If g_sProtocol = "RTU" Then
            ' Twelve registers from 221 come back as 48 hex characters, four per register. A
            ' protocol that is neither "RTU" nor "ASCII" leaves strReturn empty, which the check
            ' below treats as a failure.
            strReturn = Modbus03H_RTU(g_iStation, 221, 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReturn = Modbus03H_ASCII(g_iStation, 221, 12, False)
        End If

        ' A disconnected port removes the selected module's tree nodes. Any other error or an
        ' empty reply takes the timeout path instead.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadMisc = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" Or strReturn = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadMisc = False
            Exit Function
        End If

        Dim iCount As Integer
        Dim strAddress As String

        ' Reply layout: characters 1-4 hold register 221 (the CJC value), 5-12 hold registers
        ' 222-223, which are skipped here, and 13-16 hold register 224 (the CJC offset).
        strAddress = Mid(strReturn, 1, 4)
        txtCJC.Text = GetReadValue(strAddress)
        strAddress = Mid(strReturn, 13, 4)
        txtCJCOffset.Text = GetReadValue(strAddress)

        ' Offset i starts at character 17 + 4i, that is register 225 + i. For example, i = 2 reads
        ' characters 25-28, which is register 227.
        For iCount = 0 To UBound(txtAIOffset)
            strAddress = Mid(strReturn, iCount * 4 + 17, 4)
            txtAIOffset(iCount).Text = GetReadValue(strAddress)
        Next

        ReadMisc = True
    End Function

    ''' <summary>
    ''' Refreshes only txtCJC from register 221. On any error or an empty reply it leaves the box
    ''' unchanged and shows nothing.
    ''' </summary>
    Private Sub ReadCJC()
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim strReturn As String
        strReturn = ""

        If g_sProtocol = "RTU" Then
            strReturn = Modbus03H_RTU(g_iStation, 221, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strReturn = Modbus03H_ASCII(g_iStation, 221, 1, False)
        End If

        If g_strErrMessage <> "OK" OrElse strReturn = "" Then
            Exit Sub
        End If

        txtCJC.Text = GetReadValue(strReturn)

    End Sub

    ''' <summary>
    ''' Reads the hex word as a 16-bit two's-complement count of hundredths and formats it with two
    ''' decimals. For example, "0005" gives "0.05", "04D2" (1234) gives "12.34", and "FF9C" (65436)
    ''' becomes 100, giving "-1.00".
    ''' </summary>
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim iDec As Integer

        iDec = GetHexValue(sHex)

        ' Values up to 32767 are positive. Lengths 1 and 2 are padded so that there are always two
        ' fraction digits.
        If iDec <= 32767 Then
            GetReadValue = CStr(iDec)
            Dim iLen As Integer
            iLen = Len(CStr(iDec))
            If iLen = 1 Then
                GetReadValue = "0" & g_sDecimalSeparator & "0" & GetReadValue
            ElseIf iLen = 2 Then
                GetReadValue = "0" & g_sDecimalSeparator & GetReadValue
            Else
                GetReadValue = CStr(iDec \ 100) & g_sDecimalSeparator & Microsoft.VisualBasic.Right(GetReadValue, 2)
            End If

        Else
            ' Above 32767 the magnitude is 65536 minus the value, and the same formatting is
            ' applied before "-" is prefixed.
            iDec = 65536 - iDec
            GetReadValue = CStr(iDec)
            Dim iLen As Integer
            iLen = Len(CStr(iDec))
            If iLen = 1 Then
                GetReadValue = "0" & g_sDecimalSeparator & "0" & GetReadValue
            ElseIf iLen = 2 Then
                GetReadValue = "0" & g_sDecimalSeparator & GetReadValue
            Else
                GetReadValue = CStr(iDec \ 100) & g_sDecimalSeparator & Microsoft.VisualBasic.Right(GetReadValue, 2)
            End If
            GetReadValue = "-" & GetReadValue
        End If
    End Function

    ''' <summary>
    ''' Order: pre-check, mode check, validate all boxes, clear the port buffers, write the CJC
    ''' offset, write the input offsets, then read back.
    ''' </summary>
    Private Sub cmdUpdateMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateMisc.Click
        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        ' The update is refused while register 223 reports "0001".
        If isInNormalMode() Then
            SettingForUpdateOK(LoadLangString("0922"), MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        Dim iCount As Integer
        Dim strReturn As String
        Dim strData As String

        ' Each validation failure restores the cursor and re-enables TimerSearch before leaving,
        ' so nothing has been sent to the port at that point.
        If Not IsNumeric(txtCJCOffset.Text) Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For iCount = 0 To UBound(txtAIOffset)
            If Not IsNumeric(txtAIOffset(iCount).Text) Then
                txtAIOffset(iCount).Focus()
                MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        If Val(txtCJCOffset.Text) < -20 Or Val(txtCJCOffset.Text) > 75 Then
            txtCJCOffset.Focus()
            MsgBox(LoadLangString("9034") & " -20 ~ 75" & Space(6), MsgBoxStyle.Exclamation, "ATC")
            Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        For iCount = 0 To UBound(txtAIOffset)
            ' ±327.67 is the range of a signed 16-bit count of hundredths, which is the encoding
            ' GetWriteValue produces.
            If CDbl(txtAIOffset(iCount).Text) < -327.67 Or CDbl(txtAIOffset(iCount).Text) > 327.67 Then
                txtAIOffset(iCount).Focus()
                MsgBox(LoadLangString("9034") & " -327" & g_sDecimalSeparator & "67 ~ 327" & g_sDecimalSeparator & "67" & Space(6), MsgBoxStyle.Exclamation, "ATC")
                Cursor = Cursors.Default
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        strData = ""

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim iTemp As Integer
        ' Scales the offset to hundredths, so 1.5 becomes 150. It is written to register 224 with
        ' function 06h and station argument 0.
        iTemp = CInt(CSng(txtCJCOffset.Text) * 100)

        strReturn = Modbus06H_RTU(0, 224, iTemp, False)

        ' Each write uses the same outcome rule as ReadMisc: a disconnect removes the module
        ' nodes, while any other error or an empty reply goes through SettingForTimeout.
        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then

            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse strReturn = "" Then
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Concatenates one four-hex-digit word per offset and writes them as eight consecutive
        ' registers starting at 225 with function 10h.
        For iCount = 0 To UBound(txtAIOffset)
            strData = strData & GetWriteValue(CSng(txtAIOffset(iCount).Text))
        Next
        strReturn = Modbus10H_RTU(0, 225, 8, strData)

        If g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected Then

            RemoveModuleNodes(g_SelectedNode)

            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse strReturn = "" Then
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Waits 10 ms before reading back, so that the boxes show what the module now holds.
        Threading.Thread.Sleep(10)

        ReadMisc(False)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Does the reverse of GetReadValue. Non-negative values up to 327.67 are stored as hundredths,
    ''' and negatives as 65536 minus their hundredths. For example, 12.34 gives 1234, which is
    ''' "04D2", and -1.5 gives 65386, which is "FF6A".
    ''' </summary>
    Private Function GetWriteValue(ByVal sngWrite As Single) As String
        Dim iTemp As Integer

        If sngWrite >= 0 And sngWrite <= 327.67 Then
            iTemp = CInt(sngWrite * 100)
        Else
            sngWrite = sngWrite * (-1)
            iTemp = CInt(sngWrite * 100)
            iTemp = 65536 - iTemp
        End If

        ' Left-pads the hex text so that it is always exactly four characters long.
        GetWriteValue = Microsoft.VisualBasic.Right("000" & Hex(iTemp), 4)
    End Function

    ''' <summary>
    ''' Opens the same help topic in the English or the other-language help file, depending on
    ''' frmMainMDI.f_sLanguage. Any exception is shown in a message box.
    ''' </summary>
    Private Sub cmdQuickManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuickManual.Click
        Try
            If frmMainMDI.f_sLanguage = "Eng" Then
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help.chm", HelpNavigator.Topic, "QuickManual1020.htm")
            Else
                Help.ShowHelp(frmMainMDI, Application.StartupPath & "\Help_CHT.chm", HelpNavigator.Topic, "QuickManual1020.htm")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SSTabAnalog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SSTabAnalog.SelectedIndexChanged
        ' Keeps the selected tab index in m_iSelectedTabIndex for other code in the class.
        m_iSelectedTabIndex = SSTabAnalog.SelectedIndex
    End Sub

    Private Sub lblSerialNumber_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSerialNumber.DoubleClick
        Dim sSerialNumber As String
        sSerialNumber = lblSerialNumber.Text
        ' Removes the dashes from the serial number before copying it.
        sSerialNumber = Replace(sSerialNumber, "-", "")

        ' Clipboard.SetText throws on an empty string, so an empty serial number is skipped.
        If Not String.IsNullOrEmpty(sSerialNumber) Then
            Clipboard.SetText(sSerialNumber)
        End If
    End Sub
End Class
