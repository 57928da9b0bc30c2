' Reads analog-input values from a Modbus device and fills GridAI, and restricts keyboard entry on
' the mode, Wi-Fi and IP-address controls. ReadGridAI does eight read-holding-register (03H)
' requests over TCP, RTU or ASCII, chosen by _useTcp and g_sProtocol. Each reply is a hex string
' that is turned into integers, scaled numbers or 32-bit floats, and written into one grid column.
' Float decoding goes ReadGridAI → GetIEEE → GetPow. TimerSearch.Enabled is checked before every
' request, so disabling that timer ends the sequence between blocks. The other handlers only
' filter keys, set tooltips or move focus.
Partial Public Class ModuleSettingsForm9
    Inherits System.Windows.Forms.Form

    Private Sub ReadGridAI()
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String
        Dim sTemp4 As String
        Dim sTemp5 As String
        Dim sTemp6 As String
        Dim sTemp7 As String
        Dim sTemp As String
        Dim sBuffer As String
        Dim i As Integer
        Dim j As Integer

        ' When g_sGartatiaKey holds the literal "GartatiaKey", the method returns at once: nothing
        ' is read and the grid is not blanked.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A status other than "OK" clears only the even columns (0, 2, 4, …), which are the ones
        ' this method fills, and skips all device reads.
        If g_strErrMessage <> "OK" Then
            '--- set up grid as blank
            With GridAI
                For i = 0 To .RowCount - 1
                    For j = 0 To .ColumnCount - 1
                        If j Mod 2 = 0 Then .Rows(i).Cells(j).Value = ""
                    Next
                Next i
            End With
            Exit Sub
        End If

        sBuffer = ""

        ' This check is repeated before each of the eight blocks. Turning the timer off stops the
        ' remaining requests, and the grid keeps whatever the earlier blocks already wrote.
        If TimerSearch.Enabled = False Then Exit Sub

        ' The log tag is characters 2–5 of the group caption plus a block name that changes from
        ' "Grid1" to "Grid8", so each request gets a different tag.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid1"
        If _useTcp Then
            ' This reads 4 registers starting at address 0. The reply has four hex digits per
            ' register, so row r uses characters 4r+1 to 4r+4.
            sBuffer = Modbus03H_TCP(g_iStation, 0, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 0, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 0, 4, False)
            End If
        End If

        ' An empty reply aborts the whole method, and none of the later blocks are requested.
        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 4)
            ' The "&H" prefix makes Val parse the four digits as hexadecimal, so "00FF" shows as
            ' 255. Column 0 holds the raw register value.
            .Rows(0).Cells(0).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" & sTemp)
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid2"
        If _useTcp Then
            ' This uses the same 4-register layout at address 96, and the raw values go to column
            ' 2.
            sBuffer = Modbus03H_TCP(g_iStation, 96, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 96, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 96, 4, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 4)
            .Rows(0).Cells(2).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" & sTemp)
            sTemp = Mid(sBuffer, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" & sTemp)
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid3"
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 128, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 128, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 128, 4, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 4)
            sTemp = CStr(Val("&H" & sTemp) / 100)
            ' The value is looked up against g_sDecimalSeparator rather than a fixed '.', so whole
            ' numbers always show at least one decimal place.
            If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
            .Rows(0).Cells(4).Value = sTemp
            sTemp = Mid(sBuffer, 5, 4)
            sTemp = CStr(Val("&H" & sTemp) / 100)
            If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
            .Rows(1).Cells(4).Value = sTemp
            sTemp = Mid(sBuffer, 9, 4)
            sTemp = CStr(Val("&H" & sTemp) / 100)
            If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
            .Rows(2).Cells(4).Value = sTemp
            sTemp = Mid(sBuffer, 13, 4)
            sTemp = CStr(Val("&H" & sTemp) / 100)
            If InStr(sTemp, g_sDecimalSeparator) = 0 Then sTemp = sTemp & g_sDecimalSeparator & "0"
            .Rows(3).Cells(4).Value = sTemp
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid4"
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 160, 4, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 160, 4, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 160, 4, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 4)
            ' Column 6 is scaled by 1/10 and stored as a number with no padding, so "00FA" (250)
            ' shows as 25.
            .Rows(0).Cells(6).Value = Val("&H" & sTemp) / 10
            sTemp = Mid(sBuffer, 5, 4)
            .Rows(1).Cells(6).Value = Val("&H" & sTemp) / 10
            sTemp = Mid(sBuffer, 9, 4)
            .Rows(2).Cells(6).Value = Val("&H" & sTemp) / 10
            sTemp = Mid(sBuffer, 13, 4)
            .Rows(3).Cells(6).Value = Val("&H" & sTemp) / 10
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid5"
        If _useTcp Then
            ' This reads 8 registers, which form four 32-bit values of 8 hex digits each. Row r
            ' uses characters 8r+1 to 8r+8.
            sBuffer = Modbus03H_TCP(g_iStation, 608, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 608, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 608, 8, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            ' The second register forms the high half (sTemp5 & sTemp4), which suits devices that
            ' send the low word first. Registers "0FDB","4049" give "40490FDB" after HexToBin, and
            ' GetIEEE shows that as "3.141".
            sTemp6 = GetIEEE(sTemp5 & sTemp4)
            .Rows(0).Cells(8).Value = sTemp6

            sTemp = Mid(sBuffer, 9, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp5 & sTemp4)
            .Rows(1).Cells(8).Value = sTemp6

            sTemp = Mid(sBuffer, 17, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp5 & sTemp4)
            .Rows(2).Cells(8).Value = sTemp6

            sTemp = Mid(sBuffer, 25, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp5 & sTemp4)
            .Rows(3).Cells(8).Value = sTemp6
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid6"
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 704, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 704, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 704, 8, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            ' Here the first register is the high half, in plain big-endian word order.
            ' "4049","0FDB" decodes to "3.141".
            sTemp6 = GetIEEE(sTemp4 & sTemp5)
            .Rows(0).Cells(10).Value = sTemp6

            sTemp = Mid(sBuffer, 9, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp4 & sTemp5)
            .Rows(1).Cells(10).Value = sTemp6

            sTemp = Mid(sBuffer, 17, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp4 & sTemp5)
            .Rows(2).Cells(10).Value = sTemp6

            sTemp = Mid(sBuffer, 25, 8)
            sTemp2 = Mid(sTemp, 1, 4)
            sTemp3 = Mid(sTemp, 5, 4)
            sTemp4 = HexToBin(sTemp2)
            sTemp5 = HexToBin(sTemp3)
            sTemp6 = GetIEEE(sTemp4 & sTemp5)
            .Rows(3).Cells(10).Value = sTemp6
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid7"
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 800, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 800, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 800, 8, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            ' The two bytes inside each register are swapped, and the first register stays the
            ' high half. "4940DB0F" becomes "4049" & "0FDB", which decodes to "3.141".
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp5 & sTemp6)
            .Rows(0).Cells(12).Value = sTemp7

            sTemp = Mid(sBuffer, 9, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp5 & sTemp6)
            .Rows(1).Cells(12).Value = sTemp7

            sTemp = Mid(sBuffer, 17, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp5 & sTemp6)
            .Rows(2).Cells(12).Value = sTemp7

            sTemp = Mid(sBuffer, 25, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp5 & sTemp6)
            .Rows(3).Cells(12).Value = sTemp7
        End With

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Grid8"
        If _useTcp Then
            sBuffer = Modbus03H_TCP(g_iStation, 896, 8, False)
        Else
            If g_sProtocol = "RTU" Then
                sBuffer = Modbus03H_RTU(g_iStation, 896, 8, False)
            ElseIf g_sProtocol = "ASCII" Then
                sBuffer = Modbus03H_ASCII(g_iStation, 896, 8, False)
            End If
        End If

        If sBuffer = "" Then Exit Sub
        With GridAI
            sTemp = Mid(sBuffer, 1, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            ' The bytes are swapped inside each register and the registers are also swapped
            ' (sTemp6 first). "DB0F4940" becomes "4049" & "0FDB", which decodes to "3.141".
            sTemp7 = GetIEEE(sTemp6 & sTemp5)
            .Rows(0).Cells(14).Value = sTemp7

            sTemp = Mid(sBuffer, 9, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp6 & sTemp5)
            .Rows(1).Cells(14).Value = sTemp7

            sTemp = Mid(sBuffer, 17, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp6 & sTemp5)
            .Rows(2).Cells(14).Value = sTemp7

            sTemp = Mid(sBuffer, 25, 8)
            sTemp1 = Mid(sTemp, 1, 2)
            sTemp2 = Mid(sTemp, 3, 2)
            sTemp3 = Mid(sTemp, 5, 2)
            sTemp4 = Mid(sTemp, 7, 2)
            sTemp5 = HexToBin(sTemp2 & sTemp1)
            sTemp6 = HexToBin(sTemp4 & sTemp3)
            sTemp7 = GetIEEE(sTemp6 & sTemp5)
            .Rows(3).Cells(14).Value = sTemp7
        End With
    End Sub

    ''' <summary>
    ''' Decodes an IEEE 754 single-precision value from a string of '0'/'1' characters. The first
    ''' character is the sign, the next 8 are the exponent and the rest are the fraction. The result
    ''' is returned as display text with at most three fractional digits.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim sNegative As String
        Dim iExponent As Integer
        Dim rMantissa As Single
        Dim i As Integer
        Dim sTemp1 As String
        Dim sTemp2 As String
        Dim sTemp3 As String
        Dim sTemp4 As String
        Dim sTemp5 As String
        Dim sResult As Single

        sNegative = Mid(sPass, 1, 1)
        sTemp1 = Mid(sPass, 2, 8)
        sTemp2 = Mid(sPass, 10)
        ' The exponent bits go through hex, two nibbles via BinToHex and then GetHexValue.
        ' "10000000" becomes "80", which is 128, and subtracting the bias of 127 gives an exponent
        ' of 1.
        sTemp3 = BinToHex(Mid(sTemp1, 1, 4))
        sTemp4 = BinToHex(Mid(sTemp1, 5, 4))

        iExponent = CInt(GetHexValue(sTemp3 & sTemp4) - 127D)

        ' An all-zero exponent field gives -127, and the function returns 0, which converts to
        ' "0". Sign and fraction are ignored in that case.
        If iExponent = -127 Then Return 0

        ' Each fraction bit i has weight 2^-i. For "10010010000111111011011", bit 1 adds 0.5, bit
        ' 4 adds 0.0625, and so on, giving about 0.5708.
        For i = 1 To Len(sTemp2)
            If CDbl(Mid(sTemp2, i, 1)) = 1 Then
                rMantissa = rMantissa + CSng(1 / GetPow(2, i))
            End If
        Next i

        ' The implicit leading 1 is added back before scaling. (1 + 0.5708) × 2^1 is about 3.1416.
        sResult = (1 + rMantissa) * GetPow(2, iExponent)

        If CDbl(sNegative) = 1 Then sResult = sResult * (-1)

        sTemp5 = CStr(sResult)

        ' Fractional digits are cut to three by truncation, not rounding, so 3.1415927 shows as
        ' "3.141". Results in exponent form (containing "E") and results with no separator are
        ' returned unchanged.
        If InStr(sTemp5, g_sDecimalSeparator) > 0 AndAlso InStr(sTemp5, "E") = 0 Then

            Dim tokens As String() = Split(sTemp5, g_sDecimalSeparator)

            If Len(tokens(1)) > 3 Then
                sTemp5 = tokens(0) & g_sDecimalSeparator & Mid(tokens(1), 1, 3)
            Else
                sTemp5 = tokens(0) & g_sDecimalSeparator & tokens(1)
            End If
        End If

        Return sTemp5
    End Function

    ''' <summary>
    ''' Computes a^b for integer b by repeated multiplication in Single precision. When b is
    ''' negative, it multiplies up to a^|b| and then takes the reciprocal.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim complete As Single
        Dim j As Long

        If b = 0 Then
            Return 1
        ElseIf b = 1 Then
            Return a
        Else
            complete = a
        End If

        If b > 0 Then
            For j = 1 To b - 1
                complete *= a
            Next
        Else
            For j = -1 To b + 1 Step -1
                complete *= a
            Next
            complete = 1 / complete
        End If

        Return complete
    End Function

#Region "Set Layout according to module code"

    Private Sub cboMode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboMode.KeyPress
        ' Replaces every typed character, so the mode can only be changed by choosing from the
        ' list.
        e.KeyChar = ""
    End Sub

    Private Sub cboMode_TextChanged(sender As Object, e As EventArgs) Handles cboMode.TextChanged
        ' m_flgLoaded stops SetLayout from running while the form is still loading and setting
        ' cboMode text itself. After loading, every text change re-lays out the form.
        If Not m_flgLoaded Then Exit Sub
        SetLayout(sender.Text)
    End Sub
#End Region

#Region "Password"
    Private Sub chkEncryption_Click(sender As Object, e As EventArgs) Handles chkEncryption.Click
        ' The password hint appears only while encryption is ticked, and it is cleared when
        ' encryption is unticked.
        If Not chkEncryption.Checked Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If
    End Sub

    Private Sub txtSSID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Spaces are discarded as they are typed in the SSID. This does not affect text that is
        ' pasted.
        If CStr(e.KeyChar) = " " Then e.KeyChar = ""
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Spaces are discarded from typed password characters, the same way as for the SSID.
        If CStr(e.KeyChar) = " " Then e.KeyChar = ""
    End Sub
#End Region

#Region "Modify Wheels Around"

    Private Sub cboChannel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboChannel.KeyPress
        ' Typed characters are swallowed, so the channel can only be chosen from the list. The
        ' power and Wi-Fi protocol boxes below do the same.
        e.KeyChar = ""
    End Sub

    Private Sub cboPower_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cboProtocolWiFi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = ""
    End Sub
#End Region

#Region "IP Address Entry"
    Private Sub txtIP1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Right arrow moves on to txtIP2 only when the caret is already past the last
            ' character. Otherwise the key moves within the field as usual.
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub


    Private Sub txtIP2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Left arrow at the start of txtIP2 returns to txtIP1 with the caret at its end. Right
            ' arrow at the end of txtIP2 moves to the start of txtIP3.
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

#End Region

End Class
