' Polls a Modbus slave for four channels of analogue values across eight register blocks and fills
' the even columns of GridAI. Each block is decoded in its own way: as raw integers, as scaled
' integers, or as 32-bit floats in different word and byte orders. ReadGridAI sends each read
' through Modbus03H_TCP, Modbus03H_RTU or Modbus03H_ASCII, chosen by _usesTcp and g_sProtocol, and
' passes two-register values to GetIEEE, which decodes a bit string using GetPow for powers of
' two. A sweep runs only while g_strErrMessage is "OK" and continues only while TimerSearch stays
' enabled, and g_sDecimalSeparator decides how decimals are padded and cut. The other handlers
' limit several controls to list-only or space-free input, hold back layout changes until
' m_flgLoaded is set, and let arrow keys step between the IP address boxes.
Partial Public Class DigitalOutputForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs eight reads in a fixed order, one per even grid column, and stops at the first empty
    ''' reply or disabled timer, so columns not yet reached keep whatever they showed before. Each
    ''' 16-bit register arrives as four hex characters, so a one-register value for row r starts at
    ''' character 4r+1, and a two-register value starts at character 8r+1.
    ''' </summary>
    Private Sub ReadGridAI()
        Dim strMessageHexa As String
        Dim str1stByte As String
        Dim str2ndByte As String
        Dim str3rdByte As String
        Dim str4thByte As String
        Dim strValue As String
        Dim iRow As Integer
        Dim iCol As Integer

        'Verify if the protocol is supported
        If g_sGartatiaKey = "GartatiaKey" Then
            Exit Sub
        End If

        'Verify if the communication was okay
        If g_strErrMessage <> "OK" Then
            With GridAI
                For iRow = 0 To .RowCount - 1
                    For iCol = 0 To .ColumnCount - 1
                        If iCol Mod 2 = 0 Then
                            .Rows(iRow).Cells(iCol).Value = ""
                        End If
                    Next iCol
                Next iRow
            End With
            Exit Sub
        End If

        ' Cleared here so that a protocol matching none of the branches below leaves it empty, and
        ' the sub then exits after the first read.
        strMessageHexa = ""

        'FC3
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' The log tag is characters 2 to 5 of the group box caption plus a suffix; the reads after
        ' the second one keep the Grid2 tag.
        g_sLog = Mid$(grpARModules.Text, 2, 4) + "Grid1"
        ' _usesTcp takes priority over g_sProtocol; the arguments are station, start register,
        ' register count and False.
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 0, 4, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 0, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 0, 4, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            ' Block at register 0 is shown unscaled, e.g. "01F4" is read as &H01F4 = 500.
            str1stByte = Mid$(strMessageHexa, 1, 4)
            .Rows(0).Cells(0).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 5, 4)
            .Rows(1).Cells(0).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 9, 4)
            .Rows(2).Cells(0).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 13, 4)
            .Rows(3).Cells(0).Value = Val("&H" & str1stByte)
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        g_sLog = Mid$(grpARModules.Text, 2, 4) + "Grid2"
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 96, 4, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 96, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 96, 4, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            ' Block at register 96 is shown the same way in column 2.
            str1stByte = Mid$(strMessageHexa, 1, 4)
            .Rows(0).Cells(2).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 5, 4)
            .Rows(1).Cells(2).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 9, 4)
            .Rows(2).Cells(2).Value = Val("&H" & str1stByte)

            str1stByte = Mid$(strMessageHexa, 13, 4)
            .Rows(3).Cells(2).Value = Val("&H" & str1stByte)
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 128, 4, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 128, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 128, 4, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            str1stByte = Mid$(strMessageHexa, 1, 4)
            ' Column 4 divides by 100, e.g. &H04D2 = 1234 gives 12.34. A whole result such as
            ' &H0064 = 100 gives 1, so the separator and a 0 are added to show 1.0 when
            ' g_sDecimalSeparator is a point.
            strValue = Val("&H" & str1stByte) / 100
            If InStr(strValue, g_sDecimalSeparator) = 0 Then
                strValue = strValue + g_sDecimalSeparator + "0"
            End If
            .Rows(0).Cells(4).Value = strValue

            str1stByte = Mid$(strMessageHexa, 5, 4)
            strValue = Val("&H" & str1stByte) / 100
            If InStr(strValue, g_sDecimalSeparator) = 0 Then
                strValue = strValue + g_sDecimalSeparator + "0"
            End If
            .Rows(1).Cells(4).Value = strValue

            str1stByte = Mid$(strMessageHexa, 9, 4)
            strValue = Val("&H" & str1stByte) / 100
            If InStr(strValue, g_sDecimalSeparator) = 0 Then
                strValue = strValue + g_sDecimalSeparator + "0"
            End If
            .Rows(2).Cells(4).Value = strValue

            str1stByte = Mid$(strMessageHexa, 13, 4)
            strValue = Val("&H" & str1stByte) / 100
            If InStr(strValue, g_sDecimalSeparator) = 0 Then
                strValue = strValue + g_sDecimalSeparator + "0"
            End If
            .Rows(3).Cells(4).Value = strValue
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 160, 4, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 160, 4, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 160, 4, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            str1stByte = Mid$(strMessageHexa, 1, 4)
            ' Block at register 160 is scaled by one tenth without padding, so &H00FA = 250 shows
            ' 25 rather than 25.0.
            .Rows(0).Cells(6).Value = Val("&H" & str1stByte) / 10

            str1stByte = Mid$(strMessageHexa, 5, 4)
            .Rows(1).Cells(6).Value = Val("&H" & str1stByte) / 10

            str1stByte = Mid$(strMessageHexa, 9, 4)
            .Rows(2).Cells(6).Value = Val("&H" & str1stByte) / 10

            str1stByte = Mid$(strMessageHexa, 13, 4)
            .Rows(3).Cells(6).Value = Val("&H" & str1stByte) / 10
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        ' From here on each value spans two registers, so eight registers are requested for four
        ' rows.
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 608, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 608, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 608, 8, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            ' Each row's pair of registers is split into its two four-character words before they
            ' are turned into bit strings.
            strValue = Mid$(strMessageHexa, 1, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            ' In column 8 the second register is the high word, so for "0000 3FC0" the bits of
            ' 3FC0 come first and GetIEEE yields 1.5.
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(0).Cells(8).Value = strValue

            strValue = Mid$(strMessageHexa, 9, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(1).Cells(8).Value = strValue

            strValue = Mid$(strMessageHexa, 17, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(2).Cells(8).Value = strValue

            strValue = Mid$(strMessageHexa, 25, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(3).Cells(8).Value = strValue
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 704, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 704, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 704, 8, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            strValue = Mid$(strMessageHexa, 1, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            ' Column 10 takes the first register as the high word, so "3FC0 0000" decodes to 1.5.
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(0).Cells(10).Value = strValue

            strValue = Mid$(strMessageHexa, 9, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(1).Cells(10).Value = strValue

            strValue = Mid$(strMessageHexa, 17, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(2).Cells(10).Value = strValue

            strValue = Mid$(strMessageHexa, 25, 8)
            str1stByte = Mid$(strValue, 1, 4)
            str2ndByte = Mid$(strValue, 5, 4)
            str1stByte = HexToBin(str1stByte)
            str2ndByte = HexToBin(str2ndByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(3).Cells(10).Value = strValue
        End With


        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 800, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 800, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 800, 8, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            strValue = Mid$(strMessageHexa, 1, 8)
            ' Here each register is split further into its two bytes of two hex characters each.
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            ' Column 12 swaps the two bytes inside each register but keeps the register order:
            ' "C03F0000" becomes 3FC0 then 0000, which again decodes to 1.5.
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(0).Cells(12).Value = strValue

            strValue = Mid$(strMessageHexa, 9, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(1).Cells(12).Value = strValue

            strValue = Mid$(strMessageHexa, 17, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(2).Cells(12).Value = strValue

            strValue = Mid$(strMessageHexa, 25, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str1stByte + str2ndByte)
            .Rows(3).Cells(12).Value = strValue
        End With

        'If we lost the slave, exit the procedure
        If TimerSearch.Enabled = False Then
            Exit Sub
        End If
        If _usesTcp Then
            strMessageHexa = Modbus03H_TCP(g_iStation, 896, 8, False)
        ElseIf g_sProtocol = "RTU" Then
            strMessageHexa = Modbus03H_RTU(g_iStation, 896, 8, False)
        ElseIf g_sProtocol = "ASCII" Then
            strMessageHexa = Modbus03H_ASCII(g_iStation, 896, 8, False)
        End If
        'If we lost the slave, exit the procedure
        If strMessageHexa = "" Then
            Exit Sub
        End If
        With GridAI
            strValue = Mid$(strMessageHexa, 1, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            ' Column 14 swaps bytes inside each register and also puts the second register first,
            ' reversing all four bytes: "0000C03F" gives 3FC0 then 0000, i.e. 1.5.
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(0).Cells(14).Value = strValue

            strValue = Mid$(strMessageHexa, 9, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(1).Cells(14).Value = strValue

            strValue = Mid$(strMessageHexa, 17, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(2).Cells(14).Value = strValue

            strValue = Mid$(strMessageHexa, 25, 8)
            str1stByte = Mid$(strValue, 1, 2)
            str2ndByte = Mid$(strValue, 3, 2)
            str3rdByte = Mid$(strValue, 5, 2)
            str4thByte = Mid$(strValue, 7, 2)
            str1stByte = HexToBin(str2ndByte & str1stByte)
            str2ndByte = HexToBin(str4thByte & str3rdByte)
            strValue = GetIEEE(str2ndByte + str1stByte)
            .Rows(3).Cells(14).Value = strValue
        End With
    End Sub

    ''' <summary>
    ''' Decodes a single-precision bit string made of '0' and '1' characters. Character 1 is the
    ''' sign, characters 2 to 9 are the biased exponent, and the rest are the fraction. The result
    ''' is returned as text so it can go straight into a grid cell.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim signBit As String
        Dim exBit As String
        Dim realBit As String
        Dim part1 As String
        Dim part2 As String
        Dim exp As Integer
        Dim mantissa As Single
        Dim i As Integer
        Dim d As Single
        Dim strTmp() As String
        Dim strReturn As String

        signBit = Mid$(sPass, 1, 1)
        exBit = Mid$(sPass, 2, 8)
        realBit = Mid$(sPass, 10)
        part1 = BinToHex(Mid$(exBit, 1, 4))
        part2 = BinToHex(Mid$(exBit, 5, 4))

        ' Exponent bits 01111111 give 127, so exp = 0. All-zero exponent bits give -127, and that
        ' case returns 0 without reading the fraction.
        exp = GetHexValue(part1 & part2) - 127
        If exp = -127 Then
            GetIEEE = 0
            Exit Function
        End If
        ' Fraction bit i adds 2^-i, so for 3FC00000 only the first fraction bit is set and
        ' mantissa becomes 0.5.
        For i = 1 To Len(realBit)
            If CDbl(Mid$(realBit, i, 1)) = 1 Then
                mantissa = mantissa + 1 / (GetPow(2, i))
            End If
        Next i
        ' The implicit leading 1 is added here: (1 + 0.5) * 2^0 = 1.5.
        d = (1 + mantissa) * GetPow(2, exp)
        If CDbl(signBit) = 1 Then d = d * (-1)
        ' The Single is turned into text using the current culture, which is why the checks below
        ' look for g_sDecimalSeparator.
        strReturn = d
        ' Cuts the text to three decimals without rounding, e.g. 12.34567 becomes 12.345. Text in
        ' exponent notation is left whole, because splitting and cutting it would drop the
        ' exponent.
        If InStr(strReturn, g_sDecimalSeparator) > 0 AndAlso InStr(strReturn, "E") = 0 Then
            strTmp = Split(strReturn, g_sDecimalSeparator)
            If Len(strTmp(1)) > 3 Then
                strReturn = strTmp(0) + g_sDecimalSeparator + Mid$(strTmp(1), 1, 3)
            Else
                strReturn = strTmp(0) + g_sDecimalSeparator + strTmp(1)
            End If
        End If
        GetIEEE = strReturn
    End Function

    ''' <summary>
    ''' Computes an integer power by repeated multiplication and returns it as a Single. A negative
    ''' exponent builds up |b| factors and then takes the reciprocal, e.g. GetPow(2, -3) starts at
    ''' 2, loops for i = -1 and -2 to reach 8, and returns 0.125.
    ''' </summary>
    Private Function GetPow(ByVal a As Int64, ByVal b As Int64) As Single
        Dim i As Int64
        GetPow = a
        If b = 0 Then
            GetPow = 1
            Exit Function
        End If
        If b = 1 Then
            GetPow = a
            Exit Function
        End If

        ' For b > 0 the starting value a already counts as one factor, so only b - 1
        ' multiplications follow, e.g. GetPow(2, 3) = 2 * 2 * 2 = 8.
        If b > 0 Then
            For i = 1 To b - 1
                GetPow = GetPow * a
            Next i
        Else
            For i = -1 To b + 1 Step -1
                GetPow = GetPow * a
            Next i
            GetPow = 1 / GetPow
        End If
    End Function

    ''' <summary>
    ''' Replacing the character with Chr(0) discards every typed key, so the mode can only be picked
    ''' from the list.
    ''' </summary>
    Private Sub cboMode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboMode.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMode.TextChanged
        ' Text changes made while the form is still loading, before m_flgLoaded is set, must not
        ' trigger SetLayout.
        If m_flgLoaded = False Then
            Exit Sub
        End If
        ' sender is typed as Object, so Text is looked up late-bound at run time.
        SetLayout(sender.Text)
    End Sub

    ''' <summary>
    ''' The password hint appears in the tooltip only while encryption is ticked.
    ''' </summary>
    Private Sub chkEncryption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEncryption.Click
        If chkEncryption.Checked = False Then
            ToolTip1.SetToolTip(txtPassword, "")
        ElseIf chkEncryption.Checked = True Then
            ToolTip1.SetToolTip(txtPassword, "Enter 8 numerics or characters at least")
        End If
    End Sub

    Private Sub txtSSID_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSID.KeyPress
        ' Spaces are discarded as they are typed.
        If e.KeyChar = " " Then e.KeyChar = Chr(0)
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        If e.KeyChar = " " Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' The channel, power and Wi-Fi protocol combos are made list-only in the same way as cboMode.
    ''' </summary>
    Private Sub cboChannel_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboChannel.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboPower_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPower.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub cboProtocolWiFi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocolWiFi.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Right arrow with the caret at the end of the first box jumps to the start of txtIP2, so the
    ''' boxes behave like one address field.
    ''' </summary>
    Private Sub txtIP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP1.KeyDown
        If e.KeyCode = Keys.Right Then
            If Len(sender.Text) = sender.SelectionStart Then
                txtIP2.Focus()
                txtIP2.SelectionStart = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left arrow at position 0 goes back to the end of txtIP1; Right arrow at the end moves on to
    ''' the start of txtIP3.
    ''' </summary>
    Private Sub txtIP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIP2.KeyDown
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

End Class
