' Polls a device for six groups of analog readings over Modbus and shows them as decimal text in
' GridAI3, and also handles keyboard and tooltip behaviour for the mode, Wi-Fi and IP-address
' controls. ReadGridAI3 picks TCP, RTU or ASCII for each request and cuts each reply into four
' 8-hex-character tokens. It reorders each token's bytes and passes the resulting bit string to
' GetIEEE, which decodes it with GetPow as a single-precision float. ReadGridAI3 depends on form
' state set elsewhere: TimerSearch, _useTcp, g_sProtocol, g_iStation, g_strErrMessage and
' g_sDecimalSeparator. The key handlers block typing in the drop-down lists and spaces in the SSID
' and password boxes, and move the caret across the four IP boxes with the arrow keys.
Partial Public Class ModuleSettingsForm6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills columns 0, 2, 4, 6, 8 and 10 of rows 0 to 3 with one request per column, starting at
    ''' addresses 800 to 960 in steps of 32 and reading 8 registers each. Groups are written in
    ''' order, so an early exit leaves the later columns holding whatever they showed before.
    ''' </summary>
    Private Sub ReadGridAI3()
        Dim sToken As String
        Dim sFirst As String
        Dim sSecond As String
        Dim sThird As String
        Dim sForth As String
        Dim sFirstBin As String
        Dim sSecondBin As String
        Dim sResult As String
        Dim intTemp As Integer

        Dim iCol As Integer
        Dim sMsg As String

        ' When the global key holds this exact literal, nothing is read and the grid is left
        ' unchanged.
        If g_sJasonKey = "JasonKey" Then
            Exit Sub
        End If

        ' On a communication error, the even columns (the ones this method writes) are blanked in
        ' every row so stale readings do not stay on screen.
        If g_strErrMessage <> "OK" Then
            For intTemp = 0 To GridAI3.RowCount - 1
                For iCol = 0 To GridAI3.ColumnCount - 1
                    If iCol Mod 2 = 0 Then
                        GridAI3.Rows(intTemp).Cells(iCol).Value = ""
                    End If
                Next
            Next
            Exit Sub
        End If

        sMsg = ""
        ' TimerSearch is checked again before every request, so turning the timer off stops
        ' polling between groups instead of after all six.
        If TimerSearch.Enabled = False Then Exit Sub
        ' _useTcp takes precedence over g_sProtocol. Only "RTU" and "ASCII" are matched, and the
        ' comparison is case-sensitive.
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 800, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 800, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 800, 8, False)
        End If
        ' An empty reply ends the whole refresh. No later group is requested.
        If sMsg = "" Then Exit Sub

        'AI3-0
        With GridAI3
            ' Tokens begin at characters 1, 9, 17 and 25, so the reply is used as at least 32 hex
            ' characters, one 8-character token per grid row.
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            ' The two bytes inside each half of the token are swapped before conversion. For token
            ' "48420000", sFirst="48" and sSecond="42", so the first half becomes "4248" and the
            ' second becomes "0000", giving the bit pattern of 0x42480000.
            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            ' For AI3-0 to AI3-2, the first half goes in front, so 0x42480000 decodes to 50.
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(0).Cells(0).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(1).Cells(0).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(2).Cells(0).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(3).Cells(0).Value = sResult
        End With

        ' This repeats the same timer check and protocol choice as the first group. Only the start
        ' address changes, 32 higher per group, and the target column, 2 higher per group.
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 832, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 832, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 832, 8, False)
        End If
        If sMsg = "" Then Exit Sub

        'AI3-1
        With GridAI3
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(0).Cells(2).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(1).Cells(2).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(2).Cells(2).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(3).Cells(2).Value = sResult
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 864, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 864, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 864, 8, False)
        End If
        If sMsg = "" Then Exit Sub

        'AI3-2
        With GridAI3
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(0).Cells(4).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(1).Cells(4).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(2).Cells(4).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sFirstBin & sSecondBin)
            .Rows(3).Cells(4).Value = sResult
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 896, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 896, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 896, 8, False)
        End If
        If sMsg = "" Then Exit Sub

        'AI3-3
        With GridAI3
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            ' From AI3-3 on, the two halves are joined in reverse order. Token "00004842"
            ' therefore yields 0x42480000, which is 50, while the same token would decode
            ' differently in AI3-0 to AI3-2.
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(0).Cells(6).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(1).Cells(6).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(2).Cells(6).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(3).Cells(6).Value = sResult
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 928, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 928, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 928, 8, False)
        End If
        If sMsg = "" Then Exit Sub

        'AI3-4
        With GridAI3
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(0).Cells(8).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(1).Cells(8).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(2).Cells(8).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(3).Cells(8).Value = sResult
        End With

        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp = True Then
            sMsg = Modbus03H_TCP(g_iStation, 960, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            sMsg = Modbus03H_RTU(g_iStation, 960, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            sMsg = Modbus03H_ASCII(g_iStation, 960, 8, False)
        End If
        If sMsg = "" Then Exit Sub

        'AI3-5
        With GridAI3
            sToken = Mid(sMsg, 1, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(0).Cells(10).Value = sResult

            sToken = Mid(sMsg, 9, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(1).Cells(10).Value = sResult

            sToken = Mid(sMsg, 17, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(2).Cells(10).Value = sResult

            sToken = Mid(sMsg, 25, 8)
            sFirst = Mid(sToken, 1, 2)
            sSecond = Mid(sToken, 3, 2)
            sThird = Mid(sToken, 5, 2)
            sForth = Mid(sToken, 7, 2)

            sFirstBin = HexToBin(sSecond & sFirst)
            sSecondBin = HexToBin(sForth & sThird)
            sResult = GetIEEE(sSecondBin & sFirstBin)
            .Rows(3).Cells(10).Value = sResult
        End With
    End Sub

    ''' <summary>
    ''' Decodes a bit string laid out as one sign bit, eight exponent bits and the remaining
    ''' mantissa bits. It builds the value arithmetically instead of reinterpreting bytes, then
    ''' formats it as text with at most three fraction digits.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim fltFlag As Single
        Dim fltResult As Single
        Dim intExp As Integer
        Dim sFirstBit As String
        Dim sExp As String
        Dim sMantissa As String
        Dim sFirst As String
        Dim sSecond As String
        Dim arrPt() As String
        Dim sTemp As String

        Dim p As Integer


        ' Characters are compared to the digit 1 further down, so the string is expected to
        ' contain only '0' and '1'.
        sFirstBit = Mid(sPass, 1, 1) '符號位。
        sExp = Mid(sPass, 2, 8) '指數符號位
        sMantissa = Mid(sPass, 10) '尾數。

        sFirst = BinToHex(Mid(sExp, 1, 4))
        sSecond = BinToHex(Mid(sExp, 5, 4))
        ' The eight exponent bits are turned into two hex digits and evaluated, then the bias of
        ' 127 is subtracted. For example, bits 10000100 give "84", which is 132, so the exponent
        ' is 5.
        intExp = (GetHexValue(sFirst & sSecond) - 127)

        ' An exponent field of all zeros returns 0 whatever the mantissa holds. The integer 0
        ' becomes the string "0" through implicit conversion.
        If intExp = -127 Then
            Return 0
        Else
            ' Mantissa bit p is worth 2^-p. For mantissa 1001000…, that gives 1/2 + 1/16 = 0.5625.
            ' fltFlag starts at its default of 0.
            For p = 1 To Len(sMantissa)
                If Mid(sMantissa, p, 1) = 1 Then
                    fltFlag = fltFlag + (1 / GetPow(2, p))
                End If
            Next
            ' The implicit leading 1 is added back: (1 + 0.5625) * 2^5 = 50.
            fltResult = (1 + fltFlag) * GetPow(2, intExp)
            ' The sign bit only flips the result. The magnitude is computed the same way for both
            ' signs.
            If sFirstBit = 1 Then
                fltResult = fltResult * (-1)
            End If
        End If

        ' CStr formats using the current culture. That is why the split below uses
        ' g_sDecimalSeparator, which must match the separator CStr produces or the text is
        ' returned untrimmed.
        GetIEEE = CStr(fltResult)
        ' Text in scientific notation, such as "1E-05", is returned as it is, because cutting its
        ' fraction would damage the exponent part.
        If InStr(GetIEEE, g_sDecimalSeparator) > 0 AndAlso InStr(GetIEEE, "E") = 0 Then
            arrPt = Split(GetIEEE, g_sDecimalSeparator)
            ' The fraction is cut, not rounded, to three digits. For example, "3.14159" becomes
            ' "3.141", while "2.5" stays as it is.
            If Len(arrPt(1)) > 3 Then
                sTemp = Mid(arrPt(1), 1, 3)
                GetIEEE = arrPt(0) & g_sDecimalSeparator & sTemp
            Else
                GetIEEE = arrPt(0) & g_sDecimalSeparator & arrPt(1)
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns a raised to the whole-number power b by repeated multiplication, as a Single.
    ''' Negative powers are handled by taking the reciprocal of the positive power.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim lngIndex As Long

        ' These shortcuts are needed because the loops below assume the starting value a already
        ' covers one factor.
        If b = 0 Then Return 1
        If b = 1 Then Return a

        GetPow = a
        If b > 0 Then
            For lngIndex = 1 To b - 1
                GetPow = GetPow * a
            Next
        Else
            ' For b = -3, the loop runs for -1 and -2, multiplying 2 up to 8. The reciprocal below
            ' then gives 0.125.
            For lngIndex = -1 To b + 1 Step -1
                GetPow = GetPow * a
            Next
            ' If a is 0 and b is negative, this divides by zero. GetIEEE only ever passes 2 as the
            ' base.
            GetPow = 1 / GetPow
        End If
    End Function

    ''' <summary>
    ''' Swallows every typed character so the mode can only be changed by picking from the list.
    ''' </summary>
    Private Sub cboMode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' SetLayout is skipped until m_flgLoaded is set, so the text being filled in while the
        ' form loads does not rebuild the layout.
        If m_flgLoaded = False Then Exit Sub
        SetLayout(sender.Text)
    End Sub

    ''' <summary>
    ''' The hint about the minimum password length only appears while encryption is ticked.
    ''' Unticking it clears the hint.
    ''' </summary>
    Private Sub chkEncryption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked = True Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If
    End Sub

    Private Sub txtSSID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' A space typed into the SSID is replaced with character 0, so it never reaches the text.
        ' Spaces can still arrive by other routes, such as pasting.
        If CStr(e.KeyChar) = Chr(32) Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Blocks typed spaces in the password in the same way as the SSID box.
        If CStr(e.KeyChar) = Chr(32) Then e.KeyChar = Chr(0)
    End Sub

    Private Sub cboChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        ' Like cboMode, the channel, power and Wi-Fi protocol lists reject all typed input.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocolWiFi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Pressing Right with the caret at the end of the first IP box jumps to the start of the
    ''' second box. The four boxes behave as one continuous address field.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' The middle boxes pass focus both ways: Left at position 0 goes to the end of the previous
    ''' box, and Right at the end goes to the start of the next one.
    ''' </summary>
    Private Sub txtIP2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub
    Private Sub txtIP3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP3.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP2.Focus()
                txtIP2.SelectionStart = Len(txtIP2.Text)
            End If
        ElseIf e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP4.Focus()
                txtIP4.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last box only handles Left, because there is no fifth box to move to.
    ''' </summary>
    Private Sub txtIP4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP4.KeyDown
        If e.KeyCode = Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP3.Focus()
                txtIP3.SelectionStart = Len(txtIP3.Text)
            End If
        End If
    End Sub

End Class
