' Manages two per-output settings of a digital output module from this form: the communication
' fail-safe state of each output with its timeout, and the power-on state of each output. The
' cmdCommFailSafe and cmdPowerOnDO buttons keep their state only in Tag, "0" or "1", shown with
' image 5 or 4. A click therefore changes nothing on the device until the matching Update handler
' packs those tags into nibbles and writes them over the serial port. The Restore handlers call
' ReadCFS or ReadPODO and confirm on success; ReadCFS repaints the same tags and images from the
' device. All paths share g_strErrMessage: any value other than "OK" blocks toggling, and a
' disconnect message makes the handlers drop the selected module's nodes from the tree.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class DigitalOutputForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cmdDOn handler only passes its fixed output number, 2 through 11, to the shared
    ''' cmdDO_Click.
    ''' </summary>
    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub
    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub
    Private Sub cmdDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO4.Click
        cmdDO_Click(4)
    End Sub
    Private Sub cmdDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO5.Click
        cmdDO_Click(5)
    End Sub
    Private Sub cmdDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO6.Click
        cmdDO_Click(6)
    End Sub
    Private Sub cmdDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO7.Click
        cmdDO_Click(7)
    End Sub
    Private Sub cmdDO8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO8.Click
        cmdDO_Click(8)
    End Sub
    Private Sub cmdDO9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO9.Click
        cmdDO_Click(9)
    End Sub
    Private Sub cmdDO10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO10.Click
        cmdDO_Click(10)
    End Sub
    Private Sub cmdDO11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO11.Click
        cmdDO_Click(11)
    End Sub

    ''' <summary>
    ''' Toggles one fail-safe button between Tag "0" (image 5) and Tag "1" (image 4), on screen
    ''' only, for cmdUpdateCFS_Click to read later. Nothing changes while the tree is busy, while
    ''' updates are not allowed (a notice is shown), or while g_strErrMessage is other than "OK". A
    ''' Tag holding any other value is left as is.
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then
            Exit Sub
        End If
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdCommFailSafe(Index).Tag = "0" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdCommFailSafe(Index).Tag = "1"
        ElseIf cmdCommFailSafe(Index).Tag = "1" Then
            cmdCommFailSafe(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdCommFailSafe(Index).Tag = "0"
        End If
    End Sub
    ''' <summary>
    ''' The index each handler passes is the position in cmdCommFailSafe, 0 to 11. It is also the
    ''' bit position used when packing and decoding.
    ''' </summary>
    Private Sub cmdCommFailSafe0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe0.Click
        cmdCommFailSafe_Click(0)
    End Sub
    Private Sub cmdCommFailSafe1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe1.Click
        cmdCommFailSafe_Click(1)
    End Sub
    Private Sub cmdCommFailSafe2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe2.Click
        cmdCommFailSafe_Click(2)
    End Sub
    Private Sub cmdCommFailSafe3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe3.Click
        cmdCommFailSafe_Click(3)
    End Sub
    Private Sub cmdCommFailSafe4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe4.Click
        cmdCommFailSafe_Click(4)
    End Sub
    Private Sub cmdCommFailSafe5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe5.Click
        cmdCommFailSafe_Click(5)
    End Sub
    Private Sub cmdCommFailSafe6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe6.Click
        cmdCommFailSafe_Click(6)
    End Sub
    Private Sub cmdCommFailSafe7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe7.Click
        cmdCommFailSafe_Click(7)
    End Sub
    Private Sub cmdCommFailSafe8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe8.Click
        cmdCommFailSafe_Click(8)
    End Sub
    Private Sub cmdCommFailSafe9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe9.Click
        cmdCommFailSafe_Click(9)
    End Sub
    Private Sub cmdCommFailSafe10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe10.Click
        cmdCommFailSafe_Click(10)
    End Sub
    Private Sub cmdCommFailSafe11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCommFailSafe11.Click
        cmdCommFailSafe_Click(11)
    End Sub

    Private Sub txtTimeoutCFS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        ' Only digits, backspace (8) and the first character of g_sDecimalSeparator get through.
        ' Any other key is replaced by Chr(0) so it is dropped. Several separators can still be
        ' typed, so text such as "1..2" can reach the Leave handler.
        If Asc(eventArgs.KeyChar) = Asc(g_sDecimalSeparator) Then  'Allow the input of the decimal point.
        Else
            If Asc(eventArgs.KeyChar) = 8 Then
            ElseIf Asc(eventArgs.KeyChar) < Asc("0") OrElse Asc(eventArgs.KeyChar) > Asc("9") Then
                eventArgs.KeyChar = Chr(0)
            End If
        End If
    End Sub
    Private Sub txtTimeoutCFS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' A number in the current locale is kept whole. Otherwise Val keeps only the leading
        ' numeric part, and an empty entry becomes 0.
        If IsNumeric(sender.Text) Then
            ' CDbl and the implicit conversion back to text both use the current culture, so
            ' "12.50" becomes "12.5" and "007" becomes "7".
            sender.Text = CDbl(sender.Text)
        Else
            sender.Text = Val(sender.Text)
        End If
    End Sub
    ''' <summary>
    ''' Reloads the fail-safe states and timeout from the module. It confirms with a message only if
    ''' ReadCFS returned True; ReadCFS reports its own failures when passed True.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgIsOK As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        ' With On Error Resume Next in force, a throw from either discard is caught by the Err
        ' check below. It is treated as a lost port, so nothing is read.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgIsOK = ReadCFS(True)

        ' SettingParams runs whether or not the read worked, before any success message is shown.
        SettingParams(TimerSearch)

        If Not flgIsOK Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
    End Sub
    ''' <summary>
    ''' Validates the timeout and writes the packed fail-safe states to address 0x30. It then writes
    ''' the timeout in tenths to register 64 and redisplays the value the module echoed back.
    ''' </summary>
    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim sAoValue, sSendString, sReceive, sData() As String
        Dim iTempInteger As Integer
        Dim sTemp, sValue As String, i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' 6553.5 is the largest value whose tenths, 65535, fit in the four hex digits the reply is
        ' compared against. Each failed check returns focus to the box, restores the cursor and
        ' re-enables TimerSearch before leaving.
        If CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            Me.Cursor = Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        sSendString = ""
        sAoValue = ""
        ' sData(1) to sData(10) hold one nibble each, covering up to 40 outputs. sData(0) is never
        ' used, and unfilled entries are Nothing, which concatenate as empty text.
        ReDim sData(10)

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        iTempInteger = 0
        ' Each bit is prepended, so within a nibble the highest output ends up leftmost: tags
        ' 1,0,0,0 for outputs 0 to 3 give "0001". A nibble is closed after every fourth output,
        ' and a last partial nibble is closed at the final output. With 12 outputs, sData(1) holds
        ' outputs 3..0, sData(2) holds 7..4 and sData(3) holds 11..8.
        For i = 0 To _digitalOutputCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                sAoValue = "0" & sAoValue
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                sAoValue = "1" & sAoValue
            End If

            If (i + 1) Mod 4 = 0 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sAoValue)
                sAoValue = ""
            ElseIf i = _digitalOutputCount - 1 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sAoValue)
            End If
        Next
        ' An odd nibble count gets a "0" high nibble so the last byte is whole; with 12 outputs,
        ' sData(4) becomes "0".
        If iTempInteger Mod 2 = 1 Then sData(iTempInteger + 1) = "0"

        ' Pairs are joined high nibble first, so each byte carries eight outputs with the lowest
        ' output in its lowest bit. sData(2)&sData(1) is outputs 7..0, and sData(4)&sData(3) is
        ' outputs 11..8 under a zero nibble.
        sSendString = sData(2) & sData(1) & sData(4) & sData(3) & sData(6) & sData(5) & sData(8) & sData(7) & sData(10) & sData(9)
        sReceive = Modbus0FH_RTU(0, &H30, _digitalOutputCount, sSendString)

        Threading.Thread.Sleep(10)
        ' The reply counts as good only if it equals the start address and the output count as
        ' four hex digits each, e.g. "0030000C" for 12 outputs.
        sTemp = VB.Right("000" & Hex(&H30), 4) & VB.Right("000" & Hex(_digitalOutputCount), 4)
        ' A lost port removes the selected module's nodes. Any other mismatch clears the display
        ' and reports through SettingForTimeout, and the timeout is then not written.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sReceive <> sTemp Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Tenths as an integer: 12.5 gives 125. CInt rounds halves to even, so 1.25 gives 12.
        iTempInteger = CInt(CSng(txtTimeoutCFS.Text) * 10)
        sValue = iTempInteger
        ' sValue holds the digits as text, and Hex converts them back to a number, so 125 is
        ' expected back as "007D".
        sTemp = VB.Right("000" & Hex(sValue), 4)

        sReceive = Modbus06H_RTU(0, 64, sValue, False)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sReceive <> sTemp Then
            ' A mismatch with no error recorded is reported as a timeout, so the message has text.
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' The echoed hex becomes decimal text, then splits into the whole part and the last digit:
        ' "007D" becomes "125", shown as 12, the local separator, and 5. A reply of 0 shows as 0,
        ' the separator, and 0.
        sReceive = CInt("&H" & sReceive)
        iTempInteger = CInt(sReceive) \ 10
        txtTimeoutCFS.Text = iTempInteger & g_sDecimalSeparator & VB.Right(sReceive, 1)
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
    End Sub

    ''' <summary>
    ''' Reads one register at 212, by RTU when g_sProtocol is "RTU" and by ASCII otherwise. It
    ''' stores the first and second character pairs joined by a dot as the module's version, e.g.
    ''' "0103" becomes "01.03". The text box always shows the stored version, so after a failed read
    ''' it keeps the last known value; a lost port also calls ComIsDisconnected.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim sData, m_sVersion, m_sDate As String
        m_sVersion = ""
        m_sDate = ""
        If g_sProtocol = "RTU" Then
            sData = Modbus03H_RTU(g_iStation, 212, 1, False)
        Else
            sData = Modbus03H_ASCII(g_iStation, 212, 1, False)
        End If
        If g_strErrMessage = "OK" AndAlso sData <> "" Then
            m_sVersion = Mid(sData, 1, 2)
            m_sDate = Mid(sData, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = m_sVersion & "." & m_sDate
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ' Read Fail Safe Output
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        ' Returns True after reading both the output states and the timeout, or as soon as
        ' g_flgStopQuerying is set after a request. Returns False on any failure; with flgAlarm
        ' set it also clears the display and shows the error itself.
        Dim sStatus() As String
        Dim sSendString, sData As String
        Dim sTemp2, sTemp1 As String, iTempInteger2 As Integer, iTemp As Integer
        ' When g_sGartatiaKey holds this literal, the function exits at once with its default
        ' result, False, and sends no request.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False

        sData = ""
        ReDim sStatus(_digitalOutputCount - 1)
        sSendString = ""

        ' Before each request, g_sLog gets characters 2 to 5 of the group box caption plus a step
        ' name.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            ' Reads one bit per output starting at 0x30, the address cmdUpdateCFS_Click writes. A
            ' protocol other than RTU or ASCII leaves the reply empty, which is handled as a
            ' failure.
            sSendString = Modbus01H_RTU(g_iStation, &H30, _digitalOutputCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sSendString = Modbus01H_ASCII(g_iStation, &H30, _digitalOutputCount, False)
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sSendString = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            End If
            Return False
        End If

        ' The reply's bits are reversed so that character 1 is output 0. Up to 8 outputs, the
        ' whole reply is converted at once. Above 8, the first byte gives outputs 0 to 7 and only
        ' the low four bits of the second byte are kept, giving 12 positions. For example, a first
        ' byte 21 read as 00100001 reverses to 10000100, so outputs 0 and 5 are on.
        If _digitalOutputCount <= 8 Then
            sSendString = HexToBin(sSendString)
            sSendString = Reverse(sSendString)
        Else
            sTemp1 = Mid(sSendString, 1, 2)
            sTemp2 = Mid(sSendString, 3, 2)
            sTemp1 = HexToBin(sTemp1)
            sTemp1 = Reverse(sTemp1)
            sTemp2 = HexToBin(sTemp2)
            sTemp2 = VB.Left(Reverse(sTemp2), 4)
            sSendString = sTemp1 & sTemp2
        End If

        ' Each "1" sets Tag "1" with image 4, and each "0" sets Tag "0" with image 5. This is the
        ' pairing the click handlers toggle, so an Update right after writes back what was read.
        For iTemp = 0 To _digitalOutputCount - 1
            sStatus(iTemp) = Mid(sSendString, iTemp + 1, 1)
            If sStatus(iTemp) = "0" Then
                cmdCommFailSafe(iTemp).Image = frmMainMDI.Image16.Images.Item(5)
                cmdCommFailSafe(iTemp).Tag = "0"
            ElseIf sStatus(iTemp) = "1" Then
                cmdCommFailSafe(iTemp).Image = frmMainMDI.Image16.Images.Item(4)
                cmdCommFailSafe(iTemp).Tag = "1"
            End If
        Next

        g_iSignalFrom = 2
        sData = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            ' Register 64 holds the timeout in tenths, the same register cmdUpdateCFS_Click
            ' writes.
            sData = Modbus03H_RTU(g_iStation, 64, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            sData = Modbus03H_ASCII(g_iStation, 64, 1, False)
        End If
        ' If querying was stopped here, the output buttons are already updated but the timeout box
        ' is not.
        If g_flgStopQuerying Then Return True
        If g_strErrMessage <> "OK" OrElse sData = "" Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Module Utility")
            End If
            Return False
        End If

        ' Same decoding as after the write: "007D" becomes 125 and is shown as 12, the separator,
        ' and 5.
        sData = CInt("&H" & sData)
        iTempInteger2 = CInt(sData) \ 10
        txtTimeoutCFS.Text = iTempInteger2 & g_sDecimalSeparator & VB.Right(sData, 1)

        Return True
    End Function

    ''' <summary>
    ''' Same toggle and guards as the fail-safe buttons, applied to the power-on states that
    ''' cmdUpdatePODO_Click packs.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then
            Exit Sub
        End If
        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then Exit Sub

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub
    Private Sub cmdPowerOnDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub
    Private Sub cmdPowerOnDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub
    Private Sub cmdPowerOnDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO2.Click
        cmdPowerOnDO_Click(2)
    End Sub
    Private Sub cmdPowerOnDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO3.Click
        cmdPowerOnDO_Click(3)
    End Sub
    Private Sub cmdPowerOnDO4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO4.Click
        cmdPowerOnDO_Click(4)
    End Sub
    Private Sub cmdPowerOnDO5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO5.Click
        cmdPowerOnDO_Click(5)
    End Sub
    Private Sub cmdPowerOnDO6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO6.Click
        cmdPowerOnDO_Click(6)
    End Sub
    Private Sub cmdPowerOnDO7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO7.Click
        cmdPowerOnDO_Click(7)
    End Sub
    Private Sub cmdPowerOnDO8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO8.Click
        cmdPowerOnDO_Click(8)
    End Sub
    Private Sub cmdPowerOnDO9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO9.Click
        cmdPowerOnDO_Click(9)
    End Sub
    Private Sub cmdPowerOnDO10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO10.Click
        cmdPowerOnDO_Click(10)
    End Sub
    Private Sub cmdPowerOnDO11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPowerOnDO11.Click
        cmdPowerOnDO_Click(11)
    End Sub
    ''' <summary>
    ''' Works like cmdRestoreCFS_Click but through ReadPODO: SettingParams always runs, and the
    ''' success message appears only when ReadPODO returns True.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgIsOK As Boolean

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgIsOK = ReadPODO(True)

        SettingParams(TimerSearch)

        If Not flgIsOK Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Module Utility")
    End Sub
    ''' <summary>
    ''' Packs the power-on tags exactly as cmdUpdateCFS_Click packs the fail-safe tags and writes
    ''' them starting at address 32, hex 20. It has no input to validate and does not discard the
    ''' serial buffers first.
    ''' </summary>
    Private Sub cmdUpdatePODO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePODO.Click
        Dim sTemp1, sTemp2, sSendString As String, iTempInteger As Integer, sData() As String, i As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sSendString = ""
        sTemp1 = ""
        ReDim sData(10)

        ' On Error Resume Next stays in force for the rest of the handler, so a throw inside a
        ' call moves on to the next line.
        On Error Resume Next
        iTempInteger = 0

        For i = 0 To _digitalOutputCount - 1
            If cmdPowerOnDO(i).Tag = "0" Then
                sTemp1 = "0" & sTemp1
            ElseIf cmdPowerOnDO(i).Tag = "1" Then
                sTemp1 = "1" & sTemp1
            End If

            If (i + 1) Mod 4 = 0 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sTemp1)
                sTemp1 = ""
            ElseIf i = _digitalOutputCount - 1 Then
                iTempInteger = iTempInteger + 1
                sData(iTempInteger) = BinToHex(sTemp1)
            End If
        Next

        If iTempInteger Mod 2 = 1 Then sData(iTempInteger + 1) = "0"

        sSendString = sData(2) & sData(1) & sData(4) & sData(3) & sData(6) & sData(5) & sData(8) & sData(7) & sData(10) & sData(9)
        sTemp1 = Modbus0FH_RTU(0, 32, _digitalOutputCount, sSendString)

        ' The reply must equal "0020" followed by the output count in four hex digits, e.g.
        ' "0020000C" for 12 outputs.
        sTemp2 = VB.Right("000" & Hex(32), 4) & VB.Right("000" & Hex(_digitalOutputCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf sTemp1 <> sTemp2 Then
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TimerSearch, True)
            Exit Sub
        End If

        ' Success is reported only after the echoed address and count matched.
        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TimerSearch, True)
    End Sub
End Class
