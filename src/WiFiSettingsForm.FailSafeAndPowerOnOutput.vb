' Reads and writes a module's communication fail-safe settings over Modbus, by TCP or serial. It
' also handles the power-on digital-output buttons and the analog-output force dialogs. The update
' handler validates the form fields and then writes, in order, the per-channel fail-safe coils at
' 0x30, the two analog fail-safe registers at 0x30 and 0x31, and the timeout register at 0xB0,
' comparing each reply with the expected echo before chaining to cmdUpdatePODO_Click. ReadCFS
' reads the same addresses back into the buttons and text boxes, stopping at the first failed
' read. Globals such as g_strErrMessage, g_iStation, g_sProtocol and g_flgStopQuerying carry
' connection state between calls, and a disconnect message in g_strErrMessage removes the module's
' tree nodes. Each channel button keeps its state in a Tag of "0" or "1", paired with image 5 or 4
' of frmMainMDI.Image16.
Partial Public Class WiFiSettingsForm
    Inherits System.Windows.Forms.Form

    Private Sub cmdUpdateCFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateCFS.Click
        Dim i As Integer, j As Integer, k As Integer
        Dim strTag As String, strHex() As String, strVAL As String, strTmp As String, strResp As String, strSend As String
        Dim strDOAll As String, strData As String
        Dim iData As Integer, iLng As Integer

        ' Leaves when the shared pre-check refuses the click. Every later validation rejection
        ' restores the default cursor and re-enables TimerSearch before exiting.
        If CommandButtonPreHandle(Me.TimerSearch) = False Then Exit Sub
        If isInitMode() = False Then Exit Sub

        If Trim(txtTimeoutCFS.Text) = "" Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9032") & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' IsNumeric must run before the range test because Val reads non-numeric text as 0, which
        ' would pass the 0 to 65535 check.
        If Not IsNumeric(txtTimeoutCFS.Text) Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9033") & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtTimeoutCFS.Text) < 0 OrElse Val(txtTimeoutCFS.Text) > 65535 Then
            txtTimeoutCFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 65535" & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The four analog fields share a 0 to 4000 limit. The power-on pair (POAO) is only
        ' range-checked here; this method sends none of their values itself.
        If Val(txtAQ0CFS.Text) < 0 OrElse Val(txtAQ0CFS.Text) > 4000 Then
            txtAQ0CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1CFS.Text) < 0 OrElse Val(txtAQ1CFS.Text) > 4000 Then
            txtAQ1CFS.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ0POAO.Text) < 0 OrElse Val(txtAQ0POAO.Text) > 4000 Then
            txtAQ0POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If Val(txtAQ1POAO.Text) < 0 OrElse Val(txtAQ1POAO.Text) > 4000 Then
            txtAQ1POAO.Focus()
            MsgBox(LoadLangString("9034") & " 0 ~ 4000" & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            TimerSearch.Enabled = True
            Exit Sub
        End If

        strDOAll = "" : strData = "" : ReDim strHex(2)

        ' On Error Resume Next lets a failed buffer discard on a closed serial port set Err
        ' instead of throwing, and any nonzero Err.Number is treated as a disconnected port. Over
        ' Ethernet the discard is skipped.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        ' Builds the coil bit string by prepending each channel, so channel 0 ends up as the
        ' rightmost, lowest bit: tags ch0 "1" and ch1 "0" give "01". A button whose Tag is neither
        ' "0" nor "1" adds no bit, which shortens the string.
        j = 0
        For i = 0 To DoChannelCount - 1
            If cmdCommFailSafe(i).Tag = "0" Then
                strData = "0" & strData
            ElseIf cmdCommFailSafe(i).Tag = "1" Then
                strData = "1" & strData
            End If
        Next
        ' j is always 1 here, so strHex(2) becomes "0" and strDOAll is "0" followed by the hex of
        ' the padded bits.
        j = j + 1 : strHex(j) = BinToHex("00" & strData)
        If j Mod 2 = 1 Then strHex(j + 1) = "0"
        strDOAll = strHex(2) & strHex(1)

        '1. 0x30: Comm. Fail Action
        If _useTcp Then
            strResp = Modbus0FH_TCP(0, &H30, DoChannelCount, strDOAll)
        Else
            strResp = Modbus0FH_RTU(0, &H30, DoChannelCount, strDOAll)
        End If
        Threading.Thread.Sleep(50)
        ' The multiple-coil write counts as accepted only if the reply equals the start address
        ' and the coil count as four hex digits each, e.g. "0030" & "0002" for two channels.
        strSend = Microsoft.VisualBasic.Right("000" & Hex$(&H30), 4) & Microsoft.VisualBasic.Right("000" & Hex$(DoChannelCount), 4)
        ' A disconnect message left by the transfer removes the module from the tree instead of
        ' going through ErrHandle.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strResp <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        '2. 0x30: Analog Output Channel 0 Fail Safe
        txtAQ0CFS.Text = Val(txtAQ0CFS.Text)
        txtAQ1CFS.Text = Val(txtAQ1CFS.Text)
        If Val(txtAQ0CFS.Text) > 4000 Then txtAQ0CFS.Text = "4000"
        If Val(txtAQ1CFS.Text) > 4000 Then txtAQ1CFS.Text = "4000"
        iLng = CInt(txtAQ0CFS.Text)
        strTmp = CStr(iLng)
        ' The value is sent as a decimal string, but the single-register echo is expected as the
        ' same value in four hex digits, e.g. 1000 gives "03E8".
        strSend = Microsoft.VisualBasic.Right("000" & Hex$(strTmp), 4)

        If _useTcp Then
            ' Holding register 0x30 takes the channel 0 fail-safe value and 0x31 below takes
            ' channel 1. In Modbus these are a separate table from the coils written above at the
            ' same address.
            strResp = Modbus06H_TCP(0, &H30, strTmp, False)
        Else
            strResp = Modbus06H_RTU(0, &H30, strTmp, False)
        End If
        Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strResp <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        iLng = CInt(txtAQ1CFS.Text)
        strResp = ""
        strTmp = CStr(iLng)
        strSend = Microsoft.VisualBasic.Right("000" & Hex$(strTmp), 4)

        If _useTcp Then
            strResp = Modbus06H_TCP(0, &H31, strTmp, False)
        Else
            strResp = Modbus06H_RTU(0, &H31, strTmp, False)
        End If
        Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strResp <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        ' The timeout uses the same echo rule over its wider range, e.g. 65535 expects "FFFF".
        iLng = CInt(txtTimeoutCFS.Text)
        strResp = ""
        strTmp = CStr(iLng)
        strSend = Microsoft.VisualBasic.Right("000" & Hex$(strTmp), 4)

        If _useTcp Then
            strResp = Modbus06H_TCP(0, &HB0, strTmp, False)
        Else
            strResp = Modbus06H_RTU(0, &HB0, strTmp, False)
        End If
        Threading.Thread.Sleep(50)
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            RemoveModuleNodes(g_SelectedNode)
            Exit Sub
        End If
        If strResp <> strSend Then
            ErrHandle()
            Exit Sub
        End If

        ' The box is refreshed from the echoed hex reply, e.g. "00C8" shows 200.
        txtTimeoutCFS.Text = CInt("&H" & strResp)

        ' Runs the power-on output update with the same arguments, so it is reached only when all
        ' four fail-safe writes above succeeded.
        Call cmdUpdatePODO_Click(sender, e)
    End Sub

    Private Sub cmdAQ0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AQ0Button.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' A previous communication error blocks the force dialog after a short pause and a
        ' warning.
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(LoadLangString("9035") & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        ' Passes the dialog everything it needs to force channel 0: register 16, a limit of 4000,
        ' the current reading from txtAQ0, and the active station, protocol and transport.
        ' cmdAQ1_Click differs only in tag, index 1, register 17 and source box.
        frmForceAOMDI.f_strForm = "1213"
        frmForceAOMDI.f_sTag = "AQ0"
        frmForceAOMDI.f_iIndex = 0
        frmForceAOMDI.f_iValue = Val(txtAQ0.Text)
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 16
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.f_flgTCP = _useTcp
        ' ShowDialog blocks until the dialog closes; only then are the cursor restored and polling
        ' resumed.
        frmForceAOMDI.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    Private Sub cmdAQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AQ1Button.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If g_strErrMessage <> "OK" Then
            System.Threading.Thread.Sleep(100)
            MsgBox(LoadLangString("9035") & Space(6), vbExclamation, "DRADETO")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        frmForceAOMDI.f_strForm = "1213"
        frmForceAOMDI.f_sTag = "AQ1"
        frmForceAOMDI.f_iIndex = 1
        frmForceAOMDI.f_iValue = Val(txtAQ1.Text)
        frmForceAOMDI.f_iMaxValue = 4000
        frmForceAOMDI.f_iAddr = 17
        frmForceAOMDI.f_iStation = g_iStation
        frmForceAOMDI.f_sProtocol = g_sProtocol
        frmForceAOMDI.f_flgTCP = _useTcp
        frmForceAOMDI.ShowDialog()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads holding register 212 with function 03 over TCP, RTU, or ASCII for any other protocol
    ''' value. The reply's first two hex digits become the major part and the next two the minor,
    ''' e.g. "0103" gives "01.03", stored in the selected module's info.
    ''' </summary>
    Private Sub ReadVersion(ByRef txtPass As TextBox)
        Dim strResp As String
        Dim strVer1 As String = "", strVer2 As String = ""

        ' g_sLog tags the request with characters 2 to 5 of the group caption plus the step name,
        ' as each ReadCFS step does too.
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadVersion"
        If _useTcp Then
            strResp = Modbus03H_TCP(g_iStation, 212, 1, False)
        Else
            Select Case g_sProtocol
                Case "RTU"
                    strResp = Modbus03H_RTU(g_iStation, 212, 1, False)
                Case Else
                    strResp = Modbus03H_ASCII(g_iStation, 212, 1, False)
            End Select
        End If
        If g_strErrMessage = "OK" AndAlso strResp <> "" Then
            strVer1 = Mid(strResp, 1, 2)
            strVer2 = Mid(strResp, 3, 2)
            g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer = strVer1 & "." & strVer2
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            If Not g_isEthernetConnected Then ComIsDisconnected()
        End If

        ' The box is filled from the stored version even when the read failed, so it then shows
        ' the previously stored value.
        txtPass.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sVer
    End Sub

    ''' <summary>
    ''' Reads back the three fail-safe settings in the order cmdUpdateCFS_Click writes them,
    ''' returning True only when all succeed. With flgAlarm set, a failure also clears the DI/DO
    ''' display and shows the error. A set g_flgStopQuerying makes it return True right after any
    ''' read, leaving the remaining fields untouched.
    ''' </summary>
    Private Function ReadCFS(ByVal flgAlarm As Boolean) As Boolean
        Dim i As Integer, j As Integer
        Dim strData() As String, strResp As String, strResp2 As String, strResp3 As String, strTmp As String

        ' Exit Function here returns the Boolean default, False, without touching any control.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Function
        If g_strErrMessage <> "OK" Then Return False

        strResp = "" : ReDim strData(DoChannelCount - 1) : strResp2 = ""

        '1. Communication Fail Safe Action
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS1"
        ' Over serial only "RTU" and "ASCII" send a request; any other protocol leaves the reply
        ' empty and falls into the failure branch.
        If _useTcp Then
            strResp2 = Modbus01H_TCP(g_iStation, &H30, DoChannelCount, False)
        Else
            Select Case g_sProtocol
                Case "RTU"
                    strResp2 = Modbus01H_RTU(g_iStation, &H30, DoChannelCount, False)
                Case "ASCII"
                    strResp2 = Modbus01H_ASCII(g_iStation, &H30, DoChannelCount, False)
            End Select
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage = "OK" AndAlso strResp2 <> "" Then
            ' Coil bytes hold the lowest channel in the lowest bit, so each byte's bits are
            ' reversed to put channel 0 first: bits 00000101 become 10100000, setting channels 0
            ' and 2. Above eight channels only the first four bits of the second byte are kept,
            ' covering channels 8 to 11 at most.
            If DoChannelCount <= 8 Then
                strResp2 = HexToBin(strResp2)
                strResp2 = Reverse(strResp2)
            Else
                strResp = Mid(strResp2, 1, 2)
                strResp3 = Mid(strResp2, 3, 2)
                strResp = HexToBin(strResp)
                strResp = Reverse(strResp)
                strResp3 = HexToBin(strResp3)
                strResp3 = Microsoft.VisualBasic.Left(Reverse(strResp3), 4)
                strResp2 = strResp & strResp3
            End If
            For j = 0 To DoChannelCount - 1
                strData(j) = Mid(strResp2, j + 1, 1)
                If strData(j) = "0" Then
                    cmdCommFailSafe(j).Image = frmMainMDI.Image16.Images.Item(5)
                    cmdCommFailSafe(j).Tag = "0"
                ElseIf strData(j) = "1" Then
                    cmdCommFailSafe(j).Image = frmMainMDI.Image16.Images.Item(4)
                    cmdCommFailSafe(j).Tag = "1"
                End If
            Next

        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            Return False
        End If

        '2. Analog Output Channel 0, 1
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS2"
        If _useTcp Then
            strResp = Modbus03H_TCP(g_iStation, &H30, 2, False)
        Else
            Select Case g_sProtocol
                Case "RTU"
                    strResp = Modbus03H_RTU(g_iStation, &H30, 2, False)
                Case "ASCII"
                    strResp = Modbus03H_ASCII(g_iStation, &H30, 2, False)
            End Select
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage = "OK" AndAlso strResp <> "" Then
            ' Each register is four hex digits, e.g. "03E80000" shows 1000 for channel 0 and 0 for
            ' channel 1.
            strTmp = Mid(strResp, 1, 4)
            txtAQ0CFS.Text = Val("&H" & strTmp)
            strTmp = Mid(strResp, 5, 4)
            txtAQ1CFS.Text = Val("&H" & strTmp)
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            Return False
        End If

        g_iSignalFrom = 2
        '3. Timeout, the timeout of communication interrupt
        g_sLog = Mid(grpARModules.Text, 2, 4) & "ReadCFS3"
        If _useTcp Then
            strResp = Modbus03H_TCP(g_iStation, &HB0, 1, False)
        Else
            Select Case g_sProtocol
                Case "RTU"
                    strResp = Modbus03H_RTU(g_iStation, &HB0, 1, False)
                Case "ASCII"
                    strResp = Modbus03H_ASCII(g_iStation, &HB0, 1, False)
            End Select
        End If
        If g_flgStopQuerying Then Return True
        If g_strErrMessage = "OK" AndAlso strResp <> "" Then
            ' The hex reply is shown as a decimal count, e.g. "001E" becomes 30.
            strResp = CInt("&H" & strResp)
            txtTimeoutCFS.Text = strResp
        Else
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then RemoveModuleNodes(g_SelectedNode)
            If flgAlarm Then
                ClearDIDOForTimeout("Disconnected")
                MsgBox(g_strErrMessage & Space(6), vbExclamation, "DRADETO")
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Toggles only the button's Tag and image between "0" and "1"; nothing is sent to the module
    ''' here, and a Tag with any other value stays as it is. Clicks are ignored while the tree is
    ''' busy, refused with a notice while g_flgUpdate is off, and dropped silently after a
    ''' communication error.
    ''' </summary>
    Private Sub cmdPowerOnDO_Click(ByVal Index As Integer)
        If g_isTreeProcessing Then Exit Sub

        If Not g_flgUpdate Then
            MsgBox(LoadLangString("9031") & Space(6), vbInformation + vbOKOnly, "DRADETO")
            Exit Sub
        End If
        If g_strErrMessage <> "OK" Then
            Exit Sub
        End If

        If cmdPowerOnDO(Index).Tag = "0" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(4)
            cmdPowerOnDO(Index).Tag = "1"
        ElseIf cmdPowerOnDO(Index).Tag = "1" Then
            cmdPowerOnDO(Index).Image = frmMainMDI.Image16.Images.Item(5)
            cmdPowerOnDO(Index).Tag = "0"
        End If
    End Sub
#Region "PowerOn DO0 Single"
    Private Sub cmdPowerOnDO0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO0.Click
        cmdPowerOnDO_Click(0)
    End Sub
#End Region

#Region "PowerOn DO1 Single"
    Private Sub cmdPowerOnDO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPowerOnDO1.Click
        cmdPowerOnDO_Click(1)
    End Sub
#End Region

#Region "Restore PowerOn/Off DO"
    ''' <summary>
    ''' Re-reads the power-on output values from the module with alarms enabled, and confirms with a
    ''' message only when that read succeeded.
    ''' </summary>
    Private Sub cmdRestorePODO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestorePODO.Click
        Dim flgReturn As Boolean

        If CommandButtonPreHandle(Me.TimerSearch) = False Then Exit Sub

        ' Uses the same serial-port check as cmdUpdateCFS_Click, treating a failed discard as a
        ' disconnect.
        On Error Resume Next
        If Not g_isEthernetConnected Then
            SerialPort1.DiscardInBuffer()
            SerialPort1.DiscardOutBuffer()
            If Err.Number > 0 Then
                g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
                ComIsDisconnected()
                Exit Sub
            End If
        End If

        '2. Power ON/OFF value
        flgReturn = ReadPODO(True)
        ' SettingParams runs before the result check, so it is called with TimerSearch whether or
        ' not the read worked.
        SettingParams(Me.TimerSearch)
        If Not flgReturn Then Exit Sub
        MsgBox(LoadLangString("0512") & Space(10), vbInformation + vbOKOnly, "DRADETO")
    End Sub

#End Region

End Class
