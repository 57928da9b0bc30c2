' Reads floating-point values from the device into the GridAI3 grid, and filters or normalises
' typing in the timeout, AQ and IP-address boxes. ReadGridAI3 first checks the global error state
' and the TCP client, then runs six reads in a fixed order. Each read fills one even column for
' grid rows 0–3, and TimerSearch is checked before every read except the first. Each reply is hex
' text that is cut into 8-character values, byte-swapped, turned into a 32-character bit string
' and decoded by GetIEEE, which uses GetPow for powers of two. GetIEEE and txtTimeoutCFS both
' depend on the shared g_sDecimalSeparator.
Partial Public Class ModuleConfigForm
    Inherits System.Windows.Forms.Form

#Region "AI3"
    Private Sub ReadGridAI3()
        Dim sHExcept1 As String
        Dim sHReceive As String
        Dim sBin0H, sBin1H, sBin2H, sBin3H As String
        Dim sH0H, sH1H As String
        Dim sH2H, sH3H As String
        Dim iDec0H, iDec1H, iDec2H, iDec3H As Integer
        Dim sIeee As String
        Dim sBinHHexValue As String
        Dim sDecValue As String
        Dim iIndexRow As Integer
        Dim iIndexCol As Integer

        ' Nothing is read or cleared while g_sGartatiaKey holds this value, so the grid keeps
        ' whatever it last showed.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' When the last operation did not report "OK", every even column (0, 2 … 10), which are
        ' the columns the reads below fill, is blanked. The method then returns without touching
        ' the connection, so stale readings are not left on screen.
        If g_strErrMessage <> "OK" Then
            With GridAI3
                For iIndexRow = 0 To .RowCount - 1
                    For iIndexCol = 0 To .ColumnCount - 1
                        If iIndexCol Mod 2 = 0 Then
                            .Rows(iIndexRow).Cells(iIndexCol).Value = ""
                        End If
                    Next
                Next
            End With
            Exit Sub
        End If

        sHReceive = ""
        ' Only the Ethernet TCP and TCP_RTU client types are re-created here. When the socket
        ' reports it is no longer connected, it is closed and dropped, and a new one is opened
        ' before any read is attempted.
        If g_isEthernetConnected = True Then
            If g_strClientType = "TCP_RTU" Or g_strClientType = "TCP" Then
                If g_strErrMessage <> "OK" Or (g_strErrMessage = "OK" And g_TcpClient.Connected = False) Then
                    g_TcpClient.Close()
                    g_TcpClient = Nothing
                    sHExcept1 = ConnectTcpClient(g_SelectedNode.Parent.Text, g_sServerIP, False)
                End If
            End If
        End If

        ' TimerSearch is checked again before each later read, so stopping the timer partway
        ' through leaves the columns already written and skips the rest.
        If TimerSearch.Enabled = False Then Exit Sub
#Region "Read I3"
        ' Read current temperature
        If _useTcp Then
            ' Each block reads 8 registers from an address 32 above the previous block (800, 832 …
            ' 960). The reply is handled as 32 hex characters, which hold four 8-character values,
            ' one for each grid row.
            sHReceive = Modbus03H_TCP(g_iStation, 800, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 800, 8, False)
        End If
        ' An empty reply ends the whole method. This column and all later columns keep their
        ' previous contents.
        If sHReceive = "" Then Exit Sub
        With GridAI3
            ' A value's 4 bytes arrive as pairs b0 b1 b2 b3. Each 16-bit word is byte-swapped
            ' (b1b0 and b3b2) before being expanded to bits, and GetIEEE splits fields by
            ' position, so each HexToBin half must be 16 characters.
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            ' For the first three blocks the first word supplies the high 16 bits. The Kfactor,
            ' Mfactor and Rtset blocks put the second word first instead.
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(0).Cells(0).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(1).Cells(0).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(2).Cells(0).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(3).Cells(0).Value = sIeee
        End With
#End Region
        ' Read steady temperature
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' Same decode as the first block, written to column 2 for rows 0–3.
            sHReceive = Modbus03H_TCP(g_iStation, 832, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 832, 8, False)
        End If
        If sHReceive = "" Then Exit Sub
        With GridAI3
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(0).Cells(2).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(1).Cells(2).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(2).Cells(2).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(3).Cells(2).Value = sIeee
        End With
        ' Read EMF
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' Same decode again, written to column 4.
            sHReceive = Modbus03H_TCP(g_iStation, 864, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 864, 8, False)
        End If
        If sHReceive = "" Then Exit Sub
        With GridAI3
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(0).Cells(4).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(1).Cells(4).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(2).Cells(4).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin0H + sBin1H)
            .Rows(3).Cells(4).Value = sIeee
        End With
        ' Read Kfactor
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' From here on, results go to columns 6, 8 and 10, and the word order is reversed in
            ' GetIEEE's input.
            sHReceive = Modbus03H_TCP(g_iStation, 896, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 896, 8, False)
        End If
        If sHReceive = "" Then Exit Sub
        With GridAI3
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            ' Example: the reply text "00004842" gives sBin0H from "0000" and sBin1H from "4248".
            ' With sBin1H first, the bits are 0x42480000, so sign is 0, exponent 132−127=5 and
            ' mantissa 0.5625, giving 1.5625×32, shown as "50".
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(0).Cells(6).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(1).Cells(6).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(2).Cells(6).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(3).Cells(6).Value = sIeee
        End With
        ' Read Mfactor
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' Mfactor uses the reversed word order, like Kfactor, and fills column 8.
            sHReceive = Modbus03H_TCP(g_iStation, 928, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 928, 8, False)
        End If
        If sHReceive = "" Then Exit Sub
        With GridAI3
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(0).Cells(8).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(1).Cells(8).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(2).Cells(8).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(3).Cells(8).Value = sIeee
        End With
        ' Read Rtset
        If TimerSearch.Enabled = False Then Exit Sub
        If _useTcp Then
            ' Rtset uses the reversed word order as well and fills column 10, the last column
            ' cleared on error.
            sHReceive = Modbus03H_TCP(g_iStation, 960, 8, False)
        Else
            sHReceive = Modbus03H_RTU(g_iStation, 960, 8, False)
        End If
        If sHReceive = "" Then Exit Sub
        With GridAI3
            sBinHHexValue = Mid(sHReceive, 1, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(0).Cells(10).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 9, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(1).Cells(10).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 17, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(2).Cells(10).Value = sIeee

            sBinHHexValue = Mid(sHReceive, 25, 8)
            sH0H = Mid(sBinHHexValue, 1, 2)
            sH1H = Mid(sBinHHexValue, 3, 2)
            sH2H = Mid(sBinHHexValue, 5, 2)
            sH3H = Mid(sBinHHexValue, 7, 2)
            sBin0H = HexToBin(sH1H + sH0H)
            sBin1H = HexToBin(sH3H + sH2H)
            sIeee = GetIEEE(sBin1H + sBin0H)
            .Rows(3).Cells(10).Value = sIeee
        End With
    End Sub
    ''' <summary>
    ''' Decodes a 32-character bit string as a single-precision value and returns its text, cut to
    ''' at most three decimals. A zero exponent field returns "0".
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim sSign As String
        Dim sExponent As String, sMantissa As String, sTemp As String
        Dim iH1H As Short
        Dim sH0H As String
        Dim sH1H As String
        Dim sBin As String
        Dim iDec As Integer
        Dim dMantissa As Single
        Dim iLen As Integer
        Dim sTempStr() As String
        Dim sDecValue As String
        Dim iFlag As Integer
        Dim iMantissa As Integer
        Dim dResult As Single

        ' Bit 1 is the sign, bits 2–9 are the exponent, and the remaining 23 bits are the mantissa
        ' fraction.
        sSign = Mid(sPass, 1, 1)
        sExponent = Mid(sPass, 2, 8)
        sMantissa = Mid(sPass, 10)
        ' Exponent to dec
        sH0H = BinToHex(Mid(sExponent, 1, 4))
        sH1H = BinToHex(Mid(sExponent, 5, 4))
        ' The 8 exponent bits are turned into two hex nibbles and then into a number, and the bias
        ' is removed. For example, 10000100 becomes "84" = 132, so iDec is 5.
        iDec = CInt(GetHexValue(sH0H & sH1H) - 127)
        ' An exponent field of all zeros yields 0 whatever the mantissa bits, so zero and very
        ' small values both display as "0".
        If iDec = -127 Then
            GetIEEE = 0
        Else
            ' Mantissa to dec
            dMantissa = 0
            ' Mantissa bit i adds 2^-i. For example, bits "1001" add 0.5 + 0.0625 = 0.5625, and
            ' the implied leading 1 is added afterwards.
            For iFlag = 1 To Len(sMantissa)
                If (Mid(sMantissa, iFlag, 1)) = 1 Then
                    dMantissa = dMantissa + (1 / GetPow(2, iFlag))
                End If
            Next
            ' Cal
            dResult = (1 + dMantissa) * GetPow(2, iDec)
            ' If sign number
            If (sSign) = 1 Then dResult = dResult * -1
            ' CStr uses the current culture, which is why the split uses g_sDecimalSeparator
            ' rather than a fixed ".".
            sDecValue = CStr(dResult)
            ' Extra decimals are truncated, not rounded: 3.14159 becomes "3.141". Text in exponent
            ' form is left whole, because splitting "1.5E-05" would cut off its exponent.
            If InStr(sDecValue, g_sDecimalSeparator) > 0 And InStr(sDecValue, "E") = 0 Then
                sTempStr = Split(sDecValue, g_sDecimalSeparator)
                If Len(sTempStr(1)) > 3 Then
                    sDecValue = sTempStr(0) & g_sDecimalSeparator & Mid(sTempStr(1), 1, 3)
                Else
                    sDecValue = sTempStr(0) & g_sDecimalSeparator & sTempStr(1)
                End If
            End If
            GetIEEE = sDecValue
        End If
    End Function
#End Region

    ''' <summary>
    ''' Digits and backspace (8) pass through, and so does the decimal separator, whose first
    ''' character is compared. Any other key is replaced with the null character, so more than one
    ''' separator can still be typed; Leave then settles the text.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        If Asc(e.KeyChar) = Asc(g_sDecimalSeparator) Then Exit Sub
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' Val reads only "." as a decimal point, so the locale separator is changed to "."
        ' first. Val stops at the first other character. So "1.5.2" becomes 1.5 and an empty
        ' box becomes 0. This also applies to text that never passed through KeyPress.
        sender.Text = Val(Replace(sender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Only digits and backspace pass, so these boxes take whole numbers without a separator.
    ''' </summary>
    Private Sub txtAQ0CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0CFS.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ0CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0CFS.Leave
        ' Val drops leading zeros and anything after the first non-numeric character, for example
        ' "007" becomes "7" and "12ab" becomes "12". An empty box becomes "0".
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1CFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1CFS.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1CFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1CFS.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ0POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ0POAO.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ0POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ0POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    Private Sub txtAQ1POAO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAQ1POAO.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.KeyChar = Chr(0)
            End If
        End If
    End Sub

    Private Sub txtAQ1POAO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAQ1POAO.Leave
        sender.Text = Val(sender.Text)
    End Sub

    ''' <summary>
    ''' Computes a^b by repeated multiplication for whole exponents, returning a Single. For
    ''' example, GetPow(2, 3) starts at 2 and multiplies twice to give 8. GetIEEE calls it with b
    ''' from 1 to 23 and from −126 to 128.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim iH4 As Long
        Dim iH3 As Long
        Dim iTemp As Long

        If b = 0 Then
            GetPow = 1
            Exit Function
        End If

        If b = 1 Then
            GetPow = a
            Exit Function
        End If

        GetPow = a
        If b > 0 Then
            For iH4 = 1 To b - 1
                GetPow = GetPow * a
            Next iH4
        Else
            ' For b < 0, the loop runs −b−1 times after the initial a, and the result is then
            ' inverted. For example, b = −3 runs twice, gives 8, then 0.125. For b = −1 it runs
            ' zero times and returns 1/a.
            For iH3 = -1 To b + 1 Step -1
                GetPow = GetPow * a
            Next iH3
            GetPow = 1 / GetPow
        End If
    End Function

    Private Sub cboProtocolEthernet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolEthernet.KeyPress
        ' Every typed character is replaced, so the protocol cannot be typed in. Arrow keys raise
        ' no KeyPress and are unaffected.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Right arrow with the caret at the end of the first IP part moves focus to the second part,
    ''' with the caret at its start.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode <> System.Windows.Forms.Keys.Right Then Exit Sub
        If Len(sender.Text) = sender.SelectionStart Then
            txtIP2.Focus()
            txtIP2.SelectionStart = 0
        End If
    End Sub

    ''' <summary>
    ''' The middle part links both ways. Left at position 0 goes to the end of txtIP1, and Right at
    ''' the end goes to the start of txtIP3.
    ''' </summary>
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Left Then
            If sender.SelectionStart = 0 Then
                txtIP1.Focus()
                txtIP1.SelectionStart = Len(txtIP1.Text)
            End If
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP3.Focus()
                txtIP3.SelectionStart = 0
            End If
        End If
    End Sub
End Class
