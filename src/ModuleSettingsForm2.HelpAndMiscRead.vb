' Reads module registers over Modbus and shows them as text, opens help dialogs for the selected
' sensor type, and filters keystrokes in the offset text boxes. cmdRestoreMisc_Click wraps
' ReadMisc between CommandButtonPreHandle and SettingParams, both given TimerSearch. ReadMisc
' relies on the shared g_strErrMessage: it must be "OK" before the read and is checked again after
' it. ReadMisc and ReadCJC pass each 4-hex-digit register word through GetReadValue. GetIEEE and
' GetPow turn a sign/exponent/mantissa bit string into a short decimal text.
Imports System.Math
Partial Public Class ModuleSettingsForm2
    Inherits System.Windows.Forms.Form

#Region "Help"
#End Region

#Region "Module"
    ''' <summary>
    ''' sPass must be a string of '0'/'1' characters: one sign bit, eight exponent bits, then any
    ''' number of mantissa bits. Every mantissa character goes through CDbl, so it must be numeric.
    ''' </summary>
    Private Function GetIEEE(ByVal sPass As String) As String
        Dim snum As String
        Dim Exp As Integer
        Dim sRtn As Single
        Dim sMan As Single = 0
        Dim s As Integer
        Dim sBin As String
        Dim sHex As String
        Dim sExp As String
        Dim sMant As String

        snum = Mid(sPass, 1, 1)
        sBin = Mid(sPass, 2, 8)
        sMant = Mid(sPass, 10)

        ' The eight exponent bits are split into two nibbles, turned into two hex digits, and
        ' joined. The bias of 127 is then removed, so "10000000" gives 0x80 - 0x7F = 1.
        sHex = BinToHex(Mid(sBin, 1, 4))
        sExp = BinToHex(Mid(sBin, 5, 4))

        Exp = CInt(GetHexValue(sHex & sExp) - &H7F)

        ' An all-zero exponent gives -127 and short-circuits to 0, whatever the mantissa bits are.
        If Exp = -127 Then
            Return 0
        End If

        ' Mantissa bit s adds 2^-s to the fraction. Example: sign "0", exponent "10000000",
        ' mantissa "1000" gives (1 + 0.5) * 2^1 = 3.
        For s = 1 To Len(sMant)

            If CDbl(Mid(sMant, s, 1)) = 1 Then
                sMan = sMan + 1 / GetPow(2, s)
            End If
        Next

        sRtn = (1 + sMan) * GetPow(2, Exp)
        If CDbl(snum) = 1 Then
            sRtn = sRtn * (-1)
        End If

        GetIEEE = CStr(sRtn)

        ' The fractional part is cut to at most three digits, and any "E" exponent suffix is kept.
        ' So "3.14159" becomes "3.141" and "1.234567E-05" becomes "1.234E-05". Text with no
        ' g_sDecimalSeparator is returned as CStr produced it.
        If InStr(GetIEEE, g_sDecimalSeparator) > 0 Then
            Dim sArray() As String
            sArray = Split(GetIEEE, g_sDecimalSeparator)
            Dim iExp As Integer = InStr(sArray(1), "E")
            If iExp > 0 Then
                GetIEEE = sArray(0) & g_sDecimalSeparator & Mid(sArray(1), 1, Min(iExp - 1, 3)) & Mid(sArray(1), iExp)
            ElseIf Len(sArray(1)) > 3 Then
                GetIEEE = sArray(0) & g_sDecimalSeparator & Mid(sArray(1), 1, 3)
            Else
                GetIEEE = sArray(0) & g_sDecimalSeparator & sArray(1)
            End If
        End If

    End Function
    ''' <summary>
    ''' Raises a to an integer power by repeated multiplication. A negative b multiplies |b| times
    ''' and then takes the reciprocal. Example: GetPow(2, -3) starts at 2, loops for i = -1 and -2
    ''' to reach 8, and returns 1/8.
    ''' </summary>
    Private Function GetPow(ByVal a As Long, ByVal b As Long) As Single
        Dim i As Long

        GetPow = a
        If b = 0 Then
            Return 1
        End If
        If b = 1 Then
            Return a
        End If

        If b > 0 Then
            For i = 1 To b - 1
                GetPow = GetPow * a
            Next
        Else
            For i = -1 To b + 1 Step -1
                GetPow = GetPow * a
            Next
            GetPow = 1 / GetPow
        End If
    End Function

    ''' <summary>
    ''' Reads one register at address 223 and reports True only when the reply text is exactly
    ''' "0001". Any protocol other than "RTU" uses the ASCII call here.
    ''' </summary>
    Private Function isInNormalMode() As Boolean
        Dim sResult As String
        Const sReadAddress As Integer = 223
        Const sReadLen As Integer = 1

        If g_sProtocol = "RTU" Then
            sResult = Modbus03H_RTU(g_iStation, sReadAddress, sReadLen, False)
        Else
            sResult = Modbus03H_ASCII(g_iStation, sReadAddress, sReadLen, False)
        End If

        Return IIf(sResult = "0001", True, False)

    End Function
#End Region

#Region "Help Button Click"
    ''' <summary>
    ''' Each help button passes its row index to GetHelp, which reads the matching cboInputCode
    ''' entry.
    ''' </summary>
    Private Sub cmdHelp0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp0.Click
        GetHelp(0)
    End Sub

    Private Sub cmdHelp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp1.Click
        GetHelp(1)
    End Sub

    Private Sub cmdHelp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click
        GetHelp(2)
    End Sub

    Private Sub cmdHelp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp3.Click
        GetHelp(3)
    End Sub

    Private Sub cmdHelp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp4.Click
        GetHelp(4)
    End Sub

    Private Sub cmdHelp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp5.Click
        GetHelp(5)
    End Sub

    Private Sub cmdHelp6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp6.Click
        GetHelp(6)
    End Sub
    Private Sub cmdHelp7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp7.Click
        GetHelp(7)
    End Sub
    ''' <summary>
    ''' Matches the start of the selected combo text against sensor prefixes in order, so the first
    ''' match decides. It then opens the wide or narrow help form modally, with f_sPass set to the
    ''' type key. Text matching no prefix opens nothing. The timer is re-enabled and the cursor
    ''' reset in every case.
    ''' </summary>
    Private Sub GetHelp(ByVal iRow As Integer)
        Dim sSensor As String

        sSensor = cboInputCode(iRow).Text
        Cursor = Cursors.WaitCursor
        ' TimerSearch is stopped so it does not tick while the modal help dialog is open.
        TimerSearch.Enabled = False
        If Mid(sSensor, 1, 1) = "J" Then
            frmHelpWide.f_sPass = "TypeJ"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 1) = "K" Then
            frmHelpWide.f_sPass = "TypeK"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 3) = "T (" Then
            frmHelpWide.f_sPass = "TypeT"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 1) = "E" Then
            frmHelpWide.f_sPass = "TypeE"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 1) = "R" Then
            frmHelpWide.f_sPass = "TypeR"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 1) = "S" Then
            frmHelpWide.f_sPass = "TypeS"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 1) = "B" Then
            frmHelpWide.f_sPass = "TypeB"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sSensor, 1, 5) = "10K-2" Then
            frmHelpWide.f_sPass = "10K-2"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 5) = "10K-3" Then
            frmHelpWide.f_sPass = "10K-3"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 4) = "6.8K" Then
            frmHelpNarrow.f_sPass = "6.8K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 4) = "4.7K" Then
            frmHelpNarrow.f_sPass = "4.7K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 4) = "3.3K" Then
            frmHelpNarrow.f_sPass = "3.3K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 2) = "3K" Then

            frmHelpWide.f_sPass = "3K"
            frmHelpWide.ShowDialog()
        ElseIf Mid(sSensor, 1, 4) = "2.7K" Then

            frmHelpNarrow.f_sPass = "2.7K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 6) = "2.252K" Then
            frmHelpWide.f_sPass = "2.252K"
            frmHelpWide.ShowDialog()

        ElseIf Mid(sSensor, 1, 4) = "2.1K" Then
            frmHelpNarrow.f_sPass = "2.1K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 2) = "2K" Then
            frmHelpNarrow.f_sPass = "2K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 4) = "1.5K" Then
            frmHelpNarrow.f_sPass = "1.5K"
            frmHelpNarrow.ShowDialog()
        ElseIf Mid(sSensor, 1, 2) = "1K" Then
            frmHelpWide.f_sPass = "1K"
            frmHelpWide.ShowDialog()
        End If
        TimerSearch.Enabled = True
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "TextBox Text Change"

    ''' <summary>
    ''' Allows the decimal separator, "-", backspace (code 8) and the digits 0-9 (codes 48-57). Any
    ''' other key has its character replaced by ChrW(0). Each key is checked alone; the text as a
    ''' whole is not examined. Every txtAIOffset handler below follows the same rule.
    ''' </summary>
    Private Sub txtCJCOffset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCJCOffset.KeyPress
        ' The empty branch lets the separator through unchanged.
        If CStr(e.KeyChar) = g_sDecimalSeparator Then
        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset0.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset1.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset2.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset3.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtAIOffset4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset4.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub
    Private Sub txtAIOffset5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset5.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset6.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub txtAIOffset7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAIOffset7.KeyPress
        If CStr(e.KeyChar) = g_sDecimalSeparator Then

        ElseIf e.KeyChar = "-" Then
            Exit Sub
        ElseIf Not (Asc(e.KeyChar) = 8 OrElse (Asc(e.KeyChar) >= 48 AndAlso Asc(e.KeyChar) <= 57)) Then
            e.KeyChar = ChrW(0)
        End If

    End Sub

#End Region

#Region "Restore MISC"

    ''' <summary>
    ''' Runs nothing when g_sGartatiaKey holds "GartatiaKey". Otherwise, after
    ''' CommandButtonPreHandle agrees, it flushes the serial buffers and reloads the values.
    ''' SettingParams runs after ReadMisc even when the read failed, and the success message is
    ''' shown only when it succeeded.
    ''' </summary>
    Private Sub cmdRestoreMisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreMisc.Click
        Dim ret As Boolean
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' From here on, errors do not stop the handler. A failed buffer discard is caught through
        ' Err.Number and treated as a lost COM port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If


        ret = ReadMisc(False)
        SettingParams(TimerSearch)

        If Not ret Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "ATC")
        Return

    End Sub
    ''' <summary>
    ''' Reads 12 registers starting at address 221, which gives 48 hex characters, four per
    ''' register. Register 221 goes to txtCJC, 224 to txtCJCOffset, and 225 upward to
    ''' txtAIOffset(i). Registers 222 and 223 are skipped. flgAlarm only controls whether a read
    ''' error is shown in a message box. Returns True only after parsing.
    ''' </summary>
    Private Function ReadMisc(ByVal flgAlarm As Boolean) As Boolean
        Dim sRead As String
        Dim sResult As String
        Dim i As Integer

        ' The key check exits with the default return value of False.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            ReadMisc = False
            Exit Function
        End If


        sRead = ""
        ' A protocol other than "RTU" or "ASCII" leaves sRead empty, which is handled below as a
        ' failed read.
        If g_sProtocol = "RTU" Then
            sRead = Modbus03H_RTU(g_iStation, 221, 12, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRead = Modbus03H_ASCII(g_iStation, 221, 12, False)
        End If

        ' A disconnect removes the selected module's nodes. Other errors, or an empty reply, clear
        ' the DI/DO display through ClearDIDOForTimeout.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            ReadMisc = False
            Exit Function
        ElseIf g_strErrMessage <> "OK" OrElse sRead = "" Then
            ClearDIDOForTimeout(g_strErrMessage)
            If flgAlarm Then
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "ATC")
            End If
            ReadMisc = False
            Exit Function
        End If

        'Parsing
        sResult = Mid(sRead, 1, 4)
        txtCJC.Text = GetReadValue(sResult)

        sResult = Mid(sRead, 13, 4)
        txtCJCOffset.Text = GetReadValue(sResult)

        ' Offset i takes characters i*4+17 to i*4+20, so i = 7 ends at character 48, the last one
        ' in the reply. UBound(txtAIOffset) must stay within that.
        For i = 0 To UBound(txtAIOffset, 1)
            sResult = Mid(sRead, i * 4 + 17, 4)
            txtAIOffset(i).Text = GetReadValue(sResult)
        Next

        ReadMisc = True
    End Function

    ''' <summary>
    ''' Refreshes only the register-221 value. Failures are ignored silently: there is no message
    ''' and no node removal.
    ''' </summary>
    Private Sub ReadCJC()
        Dim sRead As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        sRead = ""
        If g_sProtocol = "RTU" Then
            sRead = Modbus03H_RTU(g_iStation, 221, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sRead = Modbus03H_ASCII(g_iStation, 221, 1, False)
        End If

        If g_strErrMessage <> "OK" OrElse sRead = "" Then
            Exit Sub
        End If

        txtCJC.Text = GetReadValue(sRead)
    End Sub

    ''' <summary>
    ''' Decodes a 16-bit two's-complement word as hundredths. Values above 32767 become negative
    ''' through 65536 - value. The result is padded so there are always two decimals. Examples:
    ''' "0929" = 2345 gives "23.45", "0005" gives "0.05", and "FFF6" = 65526 gives 10, then "-0.10".
    ''' </summary>
    Private Function GetReadValue(ByVal sHex As String) As String
        Dim isVal As Integer
        Dim sResult As String
        Dim iLen As Integer

        isVal = GetHexValue(sHex)

        If isVal <= 32767 Then
            sResult = CStr(isVal)
            iLen = Len(CStr(isVal))
            If iLen = 1 Then
                sResult = "0" & g_sDecimalSeparator & "0" & sResult
            ElseIf iLen = 2 Then
                sResult = "0" & g_sDecimalSeparator & sResult
            Else
                sResult = isVal \ 100 & g_sDecimalSeparator & Strings.Right(sResult, 2)
            End If
        Else
            isVal = 65536 - isVal
            sResult = CStr(isVal)
            iLen = Len(CStr(isVal))

            If iLen = 1 Then
                sResult = "0" & g_sDecimalSeparator & "0" & sResult
            ElseIf iLen = 2 Then
                sResult = "0" & g_sDecimalSeparator & sResult
            Else
                sResult = isVal \ 100 & g_sDecimalSeparator & Strings.Right(sResult, 2)
            End If

            sResult = "-" & sResult
        End If

        GetReadValue = sResult
    End Function

#End Region

End Class
