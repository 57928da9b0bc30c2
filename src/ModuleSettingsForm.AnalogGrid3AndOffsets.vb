' Polls a device for four rows of 32-bit floating-point values and shows them in GridAI3, filters
' typing in four offset text boxes, and reloads miscellaneous settings on request. ReadGridAI3
' makes six Modbus function 03H reads in a fixed order; each reply is cut into four
' 8-hex-character fields that are byte-swapped, turned into a bit string and decoded by GetIEEE,
' which uses GetPow for its powers of two. The code shares global state: g_sProtocol picks the
' transport, g_iStation the target, g_strErrMessage gates reading, and g_sDecimalSeparator governs
' both number formatting and keyboard filtering. TimerSearch being enabled is checked before every
' read.
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills only the even columns 0, 2, 4, 6, 8 and 10, one column per read at addresses 800, 832,
    ''' 864, 896, 928 and 960, with rows 0 to 3 taken from the four fields of each reply. Any early
    ''' exit leaves the columns not yet written showing their previous values.
    ''' </summary>
    Private Sub ReadGridAI3()
        Dim s1, s2, s3, s4 As String
        Dim sHI, sLO, strData, sValue As String
        Dim iRow, iCol As Integer
        ' While g_sGartatiaKey holds this literal, nothing is read and the grid is left as it
        ' is.
        If g_sGartatiaKey = "GartatiaKey" Then Return
        ' Any message other than "OK" blanks the value columns of every row instead of reading, so
        ' stale numbers are not shown after a communication error.
        If g_strErrMessage <> "OK" Then
            With GridAI3
                For iRow = 0 To .RowCount - 1
                    For iCol = 0 To .ColumnCount - 1
                        ' Only even-numbered columns are cleared, matching the columns the read
                        ' path writes; odd columns keep their content.
                        If iCol Mod 2 = 0 Then .Rows(iRow).Cells(iCol).Value = ""
                    Next
                Next
            End With

        Else
            strData = ""
            ' Checked again before each of the six reads, so turning the timer off part-way stops
            ' the sequence with earlier columns already updated.
            If TimerSearch.Enabled = False Then Exit Sub
            ' With a protocol other than "RTU" or "ASCII", strData stays empty and the next check
            ' exits without touching the grid.
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 800, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 800, 8, False)
            End If
            ' An empty reply is treated as a failed read and ends the whole refresh.
            If strData = "" Then Exit Sub

            With GridAI3
                ' The reply is read as consecutive 8-character fields at positions 1, 9, 17 and
                ' 25, so only its first 32 characters are used.
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                ' The two characters of each pair are swapped inside each half: for a field
                ' "AABBCCDD", sHI is built from "BBAA" and sLO from "DDCC".
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                ' For the first three blocks the first half of the field is placed ahead of the
                ' second half when forming the 32-bit pattern.
                sValue = GetIEEE(sHI & sLO)
                .Rows(0).Cells(0).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(1).Cells(0).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(2).Cells(0).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(3).Cells(0).Value = sValue
            End With
            ' Same decode as the first block, written to column 2 from the read at 832.
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 832, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 832, 8, False)
            End If
            If strData = "" Then Exit Sub

            With GridAI3
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(0).Cells(2).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(1).Cells(2).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(2).Cells(2).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(3).Cells(2).Value = sValue
            End With
            ' Same decode again, written to column 4 from the read at 864.
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 864, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 864, 8, False)
            End If
            If strData = "" Then Exit Sub

            With GridAI3
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(0).Cells(4).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(1).Cells(4).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(2).Cells(4).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sHI & sLO)
                .Rows(3).Cells(4).Value = sValue
            End With

            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 896, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 896, 8, False)
            End If
            If strData = "" Then Exit Sub

            With GridAI3
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                ' From address 896 on, the halves are joined in the opposite order (sLO before
                ' sHI), so a field "AABBCCDD" decodes as "DDCC" followed by "BBAA".
                sValue = GetIEEE(sLO & sHI)
                .Rows(0).Cells(6).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(1).Cells(6).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(2).Cells(6).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(3).Cells(6).Value = sValue
            End With

            ' Column 8 uses the same reversed half order as column 6.
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 928, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 928, 8, False)
            End If
            If strData = "" Then Exit Sub

            With GridAI3
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(0).Cells(8).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(1).Cells(8).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(2).Cells(8).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(3).Cells(8).Value = sValue
            End With

            ' Column 10, the last block, also joins the halves in reversed order.
            If TimerSearch.Enabled = False Then Exit Sub
            If g_sProtocol = "RTU" Then
                strData = Modbus03H_RTU(g_iStation, 960, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                strData = Modbus03H_ASCII(g_iStation, 960, 8, False)
            End If
            If strData = "" Then Exit Sub

            With GridAI3
                s1 = Mid(strData, 1, 8)

                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(0).Cells(10).Value = sValue

                s1 = Mid(strData, 9, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(1).Cells(10).Value = sValue

                s1 = Mid(strData, 17, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(2).Cells(10).Value = sValue

                s1 = Mid(strData, 25, 8)
                sHI = Mid(s1, 1, 2)
                s2 = Mid(s1, 3, 2)
                s3 = Mid(s1, 5, 2)
                s4 = Mid(s1, 7, 2)
                sHI = HexToBin(s2 & sHI)
                sLO = HexToBin(s4 & s3)
                sValue = GetIEEE(sLO & sHI)
                .Rows(3).Cells(10).Value = sValue
            End With

        End If
    End Sub

    ''' <summary>
    ''' Reads sPass as '0'/'1' characters: one sign bit, eight exponent bits, then fraction bits,
    ''' and returns the value as text. Example: "0", "10000000", then "1" followed by zeros gives
    ''' iExp = 128 - 127 = 1 and f = 0.5, so (1 + 0.5) × 2 = 3, returned as "3".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim f As Single
        Dim iExp As Integer
        Dim sSign, sMant, sTmp, sHI, sLO As String
        Dim iMant As Integer
        Dim sTmp1() As String

        sSign = Mid(sPass, 1, 1)
        sMant = Mid(sPass, 2, 8)
        sTmp = Mid(sPass, 10)
        sHI = BinToHex(Mid(sMant, 1, 4))
        sLO = BinToHex(Mid(sMant, 5, 4))
        ' The eight exponent bits become two hex digits and then a number, minus the bias of 127.
        iExp = GetHexValue(sHI & sLO) - 127
        ' An all-zero exponent returns "0" at once, whatever the sign and fraction bits are.
        If iExp = -127 Then
            GetIEEE = CStr(0)
            Exit Function
        End If

        ' Fraction bit n adds 2^-n, so a "1" in the second place adds 0.25.
        For iMant = 1 To Len(sTmp)
            If CDbl(Mid(sTmp, iMant, 1)) = 1 Then
                f = f + (1 / GetPow(2, iMant))
            End If
        Next

        ' The implicit leading 1 is added before scaling by 2^iExp.
        f = (1 + f) * GetPow(2, iExp)

        If CDbl(sSign) = 1 Then f = f * -1

        GetIEEE = CStr(f)

        ' Plain decimal text is cut to at most three digits after the separator by truncation, not
        ' rounding: "12.34567" becomes "12.345". Text in exponent form, such as "1E-05", or text
        ' without g_sDecimalSeparator is returned as CStr produced it.
        If InStr(GetIEEE, g_sDecimalSeparator) > 0 AndAlso InStr(GetIEEE, "E") = 0 Then
            sTmp1 = Split(GetIEEE, g_sDecimalSeparator)
            If Len(sTmp1(1)) > 3 Then
                GetIEEE = sTmp1(0) & g_sDecimalSeparator & Mid(sTmp1(1), 1, 3)
            Else
                GetIEEE = sTmp1(0) & g_sDecimalSeparator & sTmp1(1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Raises a to the whole power b by repeated multiplication, returning a Single; b = 0 gives 1
    ''' and b = 1 gives a.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim i, j As Long
        If b = 0 Then
            GetPow = 1
        ElseIf b = 1 Then
            GetPow = a
        Else
            GetPow = a
            If b > 0 Then
                For i = 1 To b - 1 Step 1
                    GetPow = GetPow * a
                Next
            Else
                ' For negative b the loop multiplies in a a further -b - 1 times and the result is
                ' then inverted: b = -3 gives a³ and then 1/a³, so GetPow(2, -3) is 0.125.
                For j = -1 To b + 1 Step -1
                    GetPow = GetPow * a
                Next
                GetPow = 1 / GetPow
            End If
        End If
    End Function

    ''' <summary>
    ''' Lets through the decimal separator, "-", backspace and the digits 0 to 9; any other key is
    ''' replaced by Chr(0), which drops it. Repeated separators or minus signs are not rejected by
    ''' this handler.
    ''' </summary>
    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then
        ElseIf CStr(e.KeyChar) = "-" Then
            Exit Sub
        Else
            ' Asc 8 is backspace and 48 to 57 are the digit characters.
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtAIOffset0.
    ''' </summary>
    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then
        ElseIf CStr(e.KeyChar) = "-" Then
            Exit Sub
        Else
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtAIOffset0.
    ''' </summary>
    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then
        ElseIf CStr(e.KeyChar) = "-" Then
            Exit Sub
        Else
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as txtAIOffset0.
    ''' </summary>
    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then
        ElseIf CStr(e.KeyChar) = "-" Then
            Exit Sub
        Else
            If Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the miscellaneous settings from the device through ReadMisc and reports success with
    ''' a localized message.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        ' While g_sGartatiaKey holds this literal, the button does nothing.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' The click is ignored when CommandButtonPreHandle returns False.
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub
        ' From here on, run-time errors do not raise; they are only seen where Err.Number is
        ' tested below.
        On Error Resume Next
        ' Stale serial data is discarded only on a serial link, so ReadMisc starts from empty
        ' buffers.
        If g_isEthernetConnected = False Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            ' A failure while discarding is taken to mean the port is gone: the message names the
            ' COM port number and ComIsDisconnected handles the disconnect.
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & CStr(g_iCOMPort) & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' When ReadMisc fails, SettingParams still runs, but no confirmation is shown.
        If ReadMisc(False) = False Then
            SettingParams(TimerSearch)
            Exit Sub
        End If

        ' SettingParams(TimerSearch) runs on both outcomes before the handler ends.
        SettingParams(TimerSearch)
        ' The text comes from language entry "0512", padded with ten spaces.
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
    End Sub
End Class
