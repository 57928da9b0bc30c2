' Drives the output side of a digital-output module form: toggling live outputs, editing
' communication fail-safe states and their timeout, editing power-on states, and reading the
' firmware version and fail-safe settings back. A live output click sends a Modbus single-coil
' write first, and only after it succeeds flips the button's Tag and image, updates the grid row
' and rebuilds the hex summary in txtDO from every output Tag. Fail-safe and power-on buttons only
' flip their Tag locally. cmdUpdateCFS_Click packs the fail-safe Tags into a multiple-coil write
' at address 48 and writes the timeout, in tenths, to register 64; ReadCFS reads both addresses
' back into the same controls. Every Modbus helper reports through the shared g_strErrMessage,
' where "OK" means success, the "COM<n> " plus g_strIsDisconnected text means the port is gone,
' and anything else is treated as a timeout.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class DigitalOutputForm2
    Inherits System.Windows.Forms.Form

#Region "Function About Connect or Disconnect When Executing Query Function"

    ''' <summary>
    ''' Reports a timeout whatever g_strErrMessage held before: it overwrites the message with
    ''' g_strTimeout, marks the display disconnected, hands TimerSearch to SettingForTimeout, and
    ''' then restores the cursor and clears m_flgExitUpdate.
    ''' </summary>
    Private Sub ErrHandle()
        g_strErrMessage = g_strTimeout
        ClearDIDOForTimeout("Disconnected")
        SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
        Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
    End Sub

    ''' <summary>
    ''' Unlike ErrHandle, this keeps the message the caller left in g_strErrMessage and removes the
    ''' selected node's module nodes before showing it.
    ''' </summary>
    Private Sub DisconnectedHandle()
        RemoveModuleNodes(g_SelectedNode)
        Cursor = System.Windows.Forms.Cursors.Default
        MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
        Cursor = System.Windows.Forms.Cursors.Default
        m_flgExitUpdate = False
    End Sub

#End Region

    ''' <summary>
    ''' Tag "0"/"1" is the output's current state, so the requested value is its opposite. If the
    ''' coil write fails, nothing on screen changes, which keeps every Tag equal to what the device
    ''' acknowledged.
    ''' </summary>
    Private Sub cmdDO_Click(ByVal Index As Integer)
        Dim strData As String, strValue As String, strDO As String, strDOH As String
        Dim strDOL As String
        Dim iCnt05H As Integer = 0
        Dim flgReadFail As Boolean

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        strDOL = ""

        strValue = ""
        If cmdDO(Index).Tag = "0" Then
            strValue = "FF"
        ElseIf cmdDO(Index).Tag = "1" Then
            strValue = "00"
        End If

        ' Station 0 also makes the test below choose the RTU builder even when g_sProtocol is
        ' "ASCII".
        If g_flgUpdate = True Then
            g_iStation = 0
        End If
        strDOH = strValue & "00"

        ' Resume Next stays active for the rest of the method, but Err is only tested here. A
        ' failure to clear the buffers is taken to mean the COM port has been unplugged.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        ' Output n is coil 16 + n, so Index 2 writes coil 18 (0x12) with value "FF" for on or "00"
        ' for off.
        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            strDOL = Modbus05H_RTU(g_iStation, 16 + Index, strValue)
        ElseIf g_sProtocol = "ASCII" Then
            strDOL = Modbus05H_ASCII(g_iStation, 16 + Index, strValue)
        End If

        ' The disconnect text is tested first so that an unplugged port removes the module instead
        ' of being reported as a timeout. An empty reply counts as a failure even when the status
        ' is "OK".
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_strErrMessage <> "OK" OrElse strDOL = "" Then
            flgReadFail = True
        Else
            flgReadFail = False
        End If

        If flgReadFail = False Then
            System.Threading.Thread.Sleep(Delay(g_iBaudRate))
        Else
            ClearDIDOForTimeout("Disconnected")
            ' This failure path passes False to SettingForTimeout, while the other timeout paths
            ' in this file pass True.
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        If cmdDO(Index).Tag = "0" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdDO(Index).Tag = "1"
            ' Output rows in the grid follow the input rows, so output n is row _diCount + n.
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 1
            GridMapping.Text = 11
        ElseIf cmdDO(Index).Tag = "1" Then
            cmdDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdDO(Index).Tag = "0"
            GridMapping.Rows(_diCount + Index).Cells(2).Value = 0
            GridMapping.Text = 0
        End If

        strData = ""
        strDO = ""
        strDOH = ""
        ' Tags are read from the highest output down, and each run of four becomes one hex digit
        ' through BinToHex. For example, with 8 outputs and only output 0 on, the runs are "0000"
        ' and "0001", giving "01". A 4-output module yields one digit, which the padding below
        ' turns into two.
        If _doCount <= 8 Then
            ' A 7-output module is widened to 8 with the eighth tag cleared, so the loop reads
            ' whole groups of four. _doCount stays 8 afterwards, and cmdDO must hold at least 8
            ' buttons.
            If _doCount = 7 Then
                _doCount = 8
                cmdDO(7).Tag = 0
            End If
            For i As Integer = _doCount - 1 To 0 Step -1
                iCnt05H = iCnt05H + 1
                strData = strData & (cmdDO(i).Tag)
                If iCnt05H = 4 Then
                    strDOL = BinToHex(strData)
                    strDO = strDO & strDOL
                    strData = ""
                    iCnt05H = 0
                End If
            Next
            If Len(strDO) = 1 Then
                strDO = "0" & strDO
            End If
        Else
            ' In this branch iCnt05H is never reset, so only the 4th, 8th and 12th Tags close a
            ' group. The first group, holding the highest outputs, becomes strDOH with a leading
            ' "0". For 12 outputs with only output 11 on, the groups give "08", then "0" and "0",
            ' so txtDO shows 0x0800.
            For i As Integer = _doCount - 1 To 0 Step -1
                iCnt05H = iCnt05H + 1
                strData = strData & (cmdDO(i).Tag)
                If iCnt05H = 4 Then
                    strDOL = BinToHex(strData)
                    strDOH = "0" & strDOL
                    strData = ""
                ElseIf iCnt05H = 8 OrElse iCnt05H = 12 Then

                    strDOL = BinToHex(strData)
                    strDO = strDO & strDOL
                    strData = ""
                End If
            Next

            strDO = strDOH & strDO
        End If

        txtDO.Text = "0x" & strDO
        Cursor = System.Windows.Forms.Cursors.Default

        g_iSignalFrom = 1
        g_flgCmdPressing = False

        'enable timer
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Each of these handlers only forwards its fixed index to the shared routine above.
    ''' </summary>
    Private Sub cmdDO0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO0.Click
        cmdDO_Click(0)
    End Sub

    Private Sub cmdDO1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO1.Click
        cmdDO_Click(1)
    End Sub

    Private Sub cmdDO2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO2.Click
        cmdDO_Click(2)
    End Sub

    Private Sub cmdDO3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDO3.Click
        cmdDO_Click(3)
    End Sub

    ''' <summary>
    ''' This only edits the local Tag and image. Nothing reaches the device until cmdUpdateCFS_Click
    ''' packs these Tags. The toggle is refused while the tree is busy, when g_flgUpdate is off
    ''' (message 9031), or when the last status was not "OK".
    ''' </summary>
    Private Sub cmdCommFailSafe_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "DRADETO")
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

    ''' <summary>
    ''' Digits, backspace (8) and the locale decimal separator pass through. Any other key is
    ''' cancelled by replacing KeyChar with Chr(0). Repeated separators are not blocked here; the
    ''' Leave handler normalises them.
    ''' </summary>
    Private Sub txtTimeoutCFS_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTimeoutCFS.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = Asc(g_sDecimalSeparator) Then
            Exit Sub
        End If

        If KeyAscii <> 8 Then
            If (KeyAscii < Asc("0")) OrElse (KeyAscii > Asc("9")) Then KeyAscii = 0
        End If

        If KeyAscii = 0 Then eventArgs.KeyChar = Chr(0)
    End Sub

    Private Sub txtTimeoutCFS_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTimeoutCFS.Leave
        ' The locale separator is swapped for "." so that Val can parse the text. Val stops at the
        ' first character it cannot use, so "1.2.3" becomes 1.2 and an empty box becomes 0.
        eventSender.Text = Val(Replace(eventSender.Text, g_sDecimalSeparator, "."))
    End Sub

    ''' <summary>
    ''' Re-reads the fail-safe states from the device with alarms on. SettingParams runs whether or
    ''' not the read succeeded, and the confirmation (0512) appears only on success.
    ''' </summary>
    Private Sub cmdRestoreCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestoreCFS.Click
        Dim flgSuc As Boolean
        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        flgSuc = ReadCFS(True)
        SettingParams(TimerSearch)
        If flgSuc = False Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "DRADETO")
    End Sub

    Private Sub cmdUpdateCFS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim strFS(), strValue, strValue1, strWait As String
        Dim iLen, i, iValue, iValue1 As Integer

        If CommandButtonPreHandle(TimerSearch) = False Then
            Exit Sub
        End If

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Cursor = System.Windows.Forms.Cursors.Default
            'enable timer
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf Not (IsNumeric(txtTimeoutCFS.Text)) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Cursor = System.Windows.Forms.Cursors.Default
            'enable timer
            TimerSearch.Enabled = True
            Exit Sub
        ElseIf CSng(txtTimeoutCFS.Text) < 0 OrElse CSng(txtTimeoutCFS.Text) > 6553.5 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 6553" & g_sDecimalSeparator & "5" & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            Cursor = System.Windows.Forms.Cursors.Default
            'enable timer
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strWait = ""
        strValue = ""
        ' Slots 1 to 10 each hold one hex digit, so up to 40 outputs fit. Slot 0 is never used.
        ReDim strFS(10)

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        iLen = 0
        ' Each new Tag is prepended, so the lowest output of a group ends up in the rightmost bit.
        ' If outputs 0–3 have Tags 1,0,0,0, the string is "0001", which gives "1". A trailing
        ' partial group is flushed when the last output is reached.
        For i = 0 To _doCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                strValue = "0" & strValue
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                strValue = "1" & strValue
            End If

            If (i + 1) Mod 4 = 0 Then
                iLen = iLen + 1
                strFS(iLen) = BinToHex(strValue)
                strValue = ""
            ElseIf i = _doCount - 1 Then
                iLen = iLen + 1
                strFS(iLen) = BinToHex(strValue)
            End If
        Next

        'Byte Counter= N = Quantity of Outputs/8 if remainder is ZERO= INT(Quantity of Outputs/8) + 1 if remainder is different of ZERO
        If ((iLen Mod 2) = 1) Then
            strFS(iLen + 1) = "0"
        End If

        ' Swapping each pair puts the high nibble first in every byte, since slot 1 holds outputs
        ' 0–3 and slot 2 holds outputs 4–7. With 8 outputs and only output 5 on, slot 1 is "0" and
        ' slot 2 is "2", so the value sent is "20". Empty slots concatenate as nothing.
        strValue = strFS(2) & strFS(1) & strFS(4) & strFS(3) & strFS(6) & strFS(5) & strFS(8) & strFS(7) & strFS(10) & strFS(9)

        'Send command string;
        strValue1 = Modbus0FH_RTU(0, 48, _doCount, strValue)

        System.Threading.Thread.Sleep(10)
        ' The expected echo is the start address followed by the quantity, each as four hex
        ' digits. For 48 and 12 outputs that is "0030" & "000C".
        strWait = VB.Right("000" & Hex(48), 4) & VB.Right("000" & Hex(_doCount), 4)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strValue1 <> strWait Then
            '-- Happen Timeout;
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' Converts the timeout to tenths, so "2.5" becomes 25 and the expected register echo is
        ' "0019".
        iValue = CSng(txtTimeoutCFS.Text) * 10
        strValue1 = iValue
        strWait = VB.Right("000" & Hex(strValue1), 4)
        strValue1 = Modbus06H_RTU(0, 64, strValue1, False)

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        ElseIf strValue1 <> strWait Then
            '-- Happen Timeout;
            If g_strErrMessage = "OK" Then g_strErrMessage = g_strTimeout
            ClearDIDOForTimeout("Disconnected")
            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, True)
            Exit Sub
        End If

        ' The echoed hex is converted back to decimal and shown with one decimal place: "0019"
        ' becomes 25, which displays as 2 plus the separator plus 5. A value of 5 shows as 0 plus
        ' the separator plus 5.
        strValue1 = CInt("&H" & strValue1)
        iValue1 = strValue1
        iValue1 = iValue1 \ 10
        txtTimeoutCFS.Text = iValue1 & g_sDecimalSeparator & VB.Right(strValue1, 1)

        SettingForUpdateOK(g_strUpdateSuccess & Space(6), MsgBoxStyle.Information, TimerSearch, True)


    End Sub

#Region "Function About Reading Process"
    ''' <summary>
    ''' Reads the single register 0xD4. Its first two hex characters become the part before the dot
    ''' and the next two the part after, so "0102" becomes "01.02". The textbox always shows the
    ''' stored value, so after a failed read it keeps showing the previous version.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim strVersion As String
        Dim strVer1 As String = ""
        Dim strVer2 As String = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If g_sProtocol = "RTU" Then
            strVersion = Modbus03H_RTU(g_iStation, &HD4, 1, False)
        Else
            strVersion = Modbus03H_ASCII(g_iStation, &HD4, 1, False)
        End If

        If g_strErrMessage = "OK" AndAlso (strVersion <> "") Then
            strVer1 = Mid(strVersion, 1, 2)
            strVer2 = Mid(strVersion, 3, 2)

            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
        End If

        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer


    End Sub

    ''' <summary>
    ''' Reads the fail-safe coils from 0x30 and the timeout from register 0x40, the same addresses
    ''' cmdUpdateCFS_Click writes. It returns False if either read fails, and also on the key exit
    ''' above, which leaves the default value. It returns True early when g_flgStopQuerying is set
    ''' after either query, in which case some controls are left unchanged.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim strData1, strData2, strQueryHex As String
        Dim strFS() As String
        Dim iValue, i As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Function

        If g_strErrMessage <> "OK" Then
            ReadCFS = False
            Exit Function
        End If

        strData2 = ""
        ReDim strFS(_doCount - 1)
        strQueryHex = ""
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        If g_sProtocol = "RTU" Then
            strQueryHex = Modbus01H_RTU(g_iStation, &H30S, _doCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            strQueryHex = Modbus01H_ASCII(g_iStation, &H30S, _doCount, False)
        End If
        If g_flgStopQuerying Then
            Return True
        End If

        If g_strErrMessage <> "OK" OrElse (strQueryHex = "") Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' Modbus coil replies put the first coil in the lowest bit of each byte, so reversing the
        ' bits moves output 0 to position 1. With more than 8 outputs, only the first four bits of
        ' the reversed second byte are kept, which covers outputs 8 to 11.
        If _doCount > 8 Then
            strData1 = Mid(strQueryHex, 1, 2)
            strData2 = Mid(strQueryHex, 3, 2)
            strData1 = HexToBin(strData1)
            strData1 = Reverse(strData1)
            strData2 = HexToBin(strData2)
            strData2 = VB.Left(Reverse(strData2), 4)
            strQueryHex = strData1 & strData2
        Else
            strQueryHex = HexToBin(strQueryHex)
            strQueryHex = Reverse(strQueryHex)
        End If

        ' A character other than "0" or "1" leaves that button's state as it was.
        For i = 0 To _doCount - 1
            strFS(i) = Mid(strQueryHex, i + 1, 1)
            If strFS(i) = "0" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(5)
                cmdCommFailSafe(i).Tag = "0"
            ElseIf strFS(i) = "1" Then
                cmdCommFailSafe(i).Image = frmMainMDI.Image16.Images.Item(4)
                cmdCommFailSafe(i).Tag = "1"
            End If
        Next

        '-- Change data to value, update to txtTimeoutCFS;
        g_iSignalFrom = 2
        strData2 = ""

        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If g_sProtocol = "RTU" Then
            strData2 = Modbus03H_RTU(g_iStation, &H40S, 1, False)
        ElseIf g_sProtocol = "ASCII" Then
            strData2 = Modbus03H_ASCII(g_iStation, &H40S, 1, False)
        End If
        If g_flgStopQuerying Then
            Return True
        End If

        If g_strErrMessage <> "OK" OrElse (strData2 = "") Then
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                RemoveModuleNodes(g_SelectedNode)
            End If

            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), MsgBoxStyle.Exclamation, "DRADETO")
            End If
            ReadCFS = False
            Exit Function
        End If

        ' Decodes the timeout from tenths, the same way as the echo handling in
        ' cmdUpdateCFS_Click.
        strData2 = CInt("&H" & strData2)
        iValue = strData2
        iValue = iValue \ 10
        txtTimeoutCFS.Text = iValue & g_sDecimalSeparator & VB.Right(strData2, 1)

        ReadCFS = True
    End Function
#End Region

    ''' <summary>
    ''' This follows the same local-only toggle and the same guards as the fail-safe buttons.
    ''' Nothing in this file sends the power-on states to the device.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub
        If g_flgUpdate = False Then
            MsgBox(LoadLangString("9031") & Space(6), MsgBoxStyle.Information, "DRADETO")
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

End Class
