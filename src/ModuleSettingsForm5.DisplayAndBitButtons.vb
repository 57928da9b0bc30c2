' Polls a serial Modbus module, mirrors its state on the form, and writes single coils back when a
' bit button is clicked. DisplayDIDO confirms the module identity and settings on alternate calls.
' It then reads discrete inputs, outputs and 32 coils from address 104, filling bulbs, output
' buttons, BitButtons and GridMapping, and finally reads counter or timer registers for the
' selected tab. BitButton_Click writes coil 104+Index and flips that button's Tag, so clicks and
' polls use the same addressing. All paths share the global status text, station and stop/command
' flags, and each command restarts TimerSearch when it finishes.
Imports System.Threading

Partial Public Class ModuleSettingsForm5
    Inherits Form


    'DIDO
    Private Sub DisplayDIDO()
        ' When g_sGartatiaKey equals this literal, nothing is polled or displayed.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' One polling pass. Any early exit leaves the display partly updated. The identity check's
        ' result in m_flgPass carries over to the calls that skip the check.
        Dim saDI() As String
        Dim saDO() As String
        Dim saLastCOM() As String
        Dim i As Integer, j As Integer, k As Integer
        Dim dBlock As Double
        Dim iGridRowIndex As Integer
        Dim sCHIndex As String
        Dim sLPBits As String

        iGridRowIndex = -1
        ' On Error Resume Next stays in effect to the end of the method, so a failing statement is
        ' skipped and Err is set. The test just after the two Discard calls treats any such error
        ' as a lost COM port.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim sReceive As String
        Dim sbuf1 As String
        Dim sbuf2 As String
        sReceive = ""
        g_iSignalFrom = 1

        '07/11/2011
        iGridRowIndex = -1
        ' Worked cycle: a count of 1 becomes 2 and skips the identity check. A count of 2, or
        ' anything outside 0–1 such as an initial -1, is reset to 1 and runs the check. After
        ' start-up the check therefore runs on every second call, and skipped calls reuse the last
        ' m_flgPass.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                ' Reads two holding registers from 210, and IsModuleMatched decides from this
                ' reply whether the device is the expected module. Only ASCII requests are
                ' followed by a pause of m_iASCII.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
                Thread.Sleep(m_iASCII)
            End If
            If g_flgStopQuerying = True Then Exit Sub

            ' The Modbus helpers report status through g_strErrMessage, and a port loss is
            ' recognised only by this exact text composed from the port number.
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

            '2013/05/23 for being stopped by click a button
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If


            If IsModuleMatched(g_sModule) Then
                ' Station 0 skips the settings comparison and passes on identity alone.
                If g_iStation <> 0 Then
                    Dim sBuf As String
                    If g_sProtocol = "RTU" Then
                        sReceive = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sReceive = Modbus03H_ASCII(g_iStation, 302, 2, False)
                        Thread.Sleep(m_iASCII)
                    End If
                    '2013/05/23 For being stopped by clicking a Command Button
                    If g_flgStopQuerying = True Then Exit Sub

                    ' Characters 3–4 of the reply from register 302 become n, o or e and must
                    ' equal the first character of g_sSettings. Characters 7–8 become 1 or 2 and
                    ' must equal its fifth. Example: codes "01" and "01" give "o" and "2", which
                    ' match a g_sSettings of "o,8,2". An unmapped code such as "03" stays two
                    ' characters long, so it can never match.
                    sBuf = Mid(sReceive, 3, 2)
                    If sBuf = "00" Then
                        sBuf = "n"
                    ElseIf sBuf = "01" Then
                        sBuf = "o"
                    ElseIf sBuf = "02" Then
                        sBuf = "e"
                    End If
                    If sBuf <> Mid(g_sSettings, 1, 1) Then GoTo normal
                    sBuf = Mid(sReceive, 7, 2)
                    If sBuf = "00" Then
                        sBuf = "1"
                    ElseIf sBuf = "01" Then
                        sBuf = "2"
                    End If
                    If sBuf <> Mid(g_sSettings, 5, 1) Then GoTo normal
                End If
                m_flgPass = True
                GoTo passed
            End If
' Reached on an identity or settings mismatch. The display is cleared and m_flgPass stays False,
' so the calls that skip the check also return at the next test until a later check passes.
normal:
            m_flgPass = False
            g_strErrMessage = "Disconnected"
            ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
passed:
        End If

        If Not m_flgPass Then Exit Sub

        '2009/12/29
        ReDim saDI(m_iDI - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        ' Reads m_iDI discrete bits from address 0 with function 01H, one character per channel in
        ' saDI.
        If g_sProtocol = "RTU" Then
            sReceive = Modbus01H_RTU(g_iStation, 0, m_iDI, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
            Thread.Sleep(m_iASCII)
        End If
        If g_flgStopQuerying = True Then Exit Sub

        If g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            ComIsDisconnected()
            Exit Sub
        End If

        '2013/05/24 Click a Command button
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to 8 channels fit one byte; more need two, with the first byte carrying channels 0–7.
        ' The text box shows the second byte first, so a reply "3401" displays as 0x0134. Each
        ' byte is expanded and reversed, so character i+1 of the combined string is channel i. An
        ' empty reply becomes all zeros, but the text box is cleared unless the status is OK.
        If m_iDI <= 8 Then
            If sReceive = "" Then sReceive = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sReceive
            Else
                txtDI.Text = ""
            End If
            sReceive = HexToBin(sReceive)
            sReceive = Reverse(sReceive)
        Else
            If sReceive = "" Then sReceive = "0000"
            sbuf1 = Mid(sReceive, 1, 2)
            sbuf2 = Mid(sReceive, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sbuf2 & sbuf1
            Else
                txtDI.Text = ""
            End If
            sbuf1 = HexToBin(sbuf1)
            sbuf1 = Reverse(sbuf1)
            sbuf2 = HexToBin(sbuf2)
            sbuf2 = Reverse(sbuf2)
            sReceive = sbuf1 & sbuf2
        End If

        For i = 0 To m_iDI - 1
            saDI(i) = Mid(sReceive, i + 1, 1)

            '2013/04/15
            If g_flgStopQuerying = True Then Exit Sub

            ' Bulb image 1 means 0 and image 0 means 1, and Tag keeps the bit. Any other
            ' character, such as one past the end of a short string, leaves the bulb unchanged.
            If saDI(i) = "0" Then
                picDI(i).Image = ImageBulb.Images(1)
                picDI(i).Tag = "0"
            ElseIf saDI(i) = "1" Then
                picDI(i).Image = ImageBulb.Images(0)
                picDI(i).Tag = "1"
            End If

            '2010/06/21
            If g_flgEnd = True Then End

            '2013/05/24 Click a Command button
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            ' j is the one-based address, padded to two digits after "000", so channel 0 gives
            ' "00001" and channel 9 gives "00010". Channel labels are zero-based and also two
            ' digits. The DO loop continues the same iGridRowIndex, so GridMapping needs m_iDI +
            ' m_iDO rows for every channel to appear.
            j = i + 1
            sCHIndex = CStr(i)
            sCHIndex = IIf(Len(sCHIndex) = 2, sCHIndex, "0" & sCHIndex)
            iGridRowIndex += 1
            With GridMapping
                .Rows(iGridRowIndex).Cells(0).Value = "000" & IIf(Len(CStr(j)) = 2, j, "0" & CStr(j))
                .Rows(iGridRowIndex).Cells(1).Value = "Bit"
                .Rows(iGridRowIndex).Cells(2).Value = saDI(i)
                .Rows(iGridRowIndex).Cells(3).Value = "DI CH:" & sCHIndex
            End With
        Next

        'DO
        ReDim saDO(m_iDO - 1)
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        ' Output bits are read from address 16 with the same function. Their grid addresses
        ' continue at 17 (j = 16 + i + 1), so DO channel 0 shows "00017".
        If g_sProtocol = "RTU" Then
            sReceive = Modbus01H_RTU(g_iStation, 16, m_iDO, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus01H_ASCII(g_iStation, 16, m_iDO, False)
            Thread.Sleep(m_iASCII)
        End If
        If g_strErrMessage = ("COM" & g_iCOMPort & " " & g_strIsDisconnected) Then
            ComIsDisconnected()
            Exit Sub
        End If

        '2013/05/24 Click a ComamndButton
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If m_iDO <= 8 Then
            If sReceive = "" Then sReceive = "00"
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sReceive
            Else
                txtDO.Text = ""
            End If
            sReceive = HexToBin(sReceive)
            sReceive = Reverse(sReceive)
        Else
            If sReceive = "" Then sReceive = "0000"
            sbuf1 = Mid(sReceive, 1, 2)
            sbuf2 = Mid(sReceive, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sbuf2 & sbuf1
            Else
                txtDO.Text = ""
            End If
            sbuf1 = HexToBin(sbuf1)
            sbuf1 = Reverse(sbuf1)
            sbuf2 = HexToBin(sbuf2)
            ' For more than 8 outputs, only the first four characters of the reversed second byte
            ' are kept, so the bit string has 12 characters. Channels beyond 11 find no character
            ' and keep their previous image.
            sbuf2 = Strings.Left(Reverse(sbuf2), 4)
            sReceive = sbuf1 & sbuf2
        End If

        For i = 0 To m_iDO - 1
            saDO(i) = Mid(sReceive, i + 1, 1)

            '2013/04/15
            If g_flgStopQuerying = True Then Exit Sub

            ' Output buttons use Image16 image 5 for 0 and image 4 for 1, the same pair the
            ' BitButtons use.
            If saDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf saDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If

            '2010/06/21
            If g_flgEnd = True Then End

            '2013/05/24 Click a ComamndButton
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            j = 16 + i + 1
            sCHIndex = CStr(i)
            sCHIndex = IIf(Len(sCHIndex) = 2, sCHIndex, "0" & sCHIndex)
            iGridRowIndex += 1
            With GridMapping
                .Rows(iGridRowIndex).Cells(0).Value = "000" & CStr(j)
                .Rows(iGridRowIndex).Cells(1).Value = "Bit"
                .Rows(iGridRowIndex).Cells(2).Value = saDO(i)
                .Rows(iGridRowIndex).Cells(3).Value = "DO CH:" & sCHIndex
            End With
        Next

        'LPButton
        ReDim saLastCOM(31)
        ' Reads 32 coils from address 104, the base BitButton_Click writes to, so button k
        ' reflects coil 104+k.
        If g_sProtocol = "RTU" Then
            sReceive = Modbus01H_RTU(g_iStation, 104, 32, False)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus01H_ASCII(g_iStation, 104, 32, False)
            Thread.Sleep(m_iASCII)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        '2013/05/24 Click a ComamndButton
        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The reply is taken four hex characters (two bytes) at a time, each byte expanded and
        ' reversed, and k runs on across blocks. Block 1 fills buttons 0–15 and block 2 fills
        ' buttons 16–31. An empty reply becomes eight zeros, two blocks, turning every button off.
        k = -1
        If sReceive = "" Then sReceive = "00000000"
        ' Len/4 is a Double: a reply of length 6 gives a bound of 1.5, so only block 1 runs.
        For dBlock = 1 To (Len(sReceive) / 4)
            sLPBits = Mid(sReceive, CInt((dBlock - 1) * 4 + 1), 4)
            sbuf1 = Mid(sLPBits, 1, 2)
            sbuf2 = Mid(sLPBits, 3, 2)
            sbuf1 = HexToBin(sbuf1)
            sbuf1 = Reverse(sbuf1)
            sbuf2 = HexToBin(sbuf2)
            sbuf2 = Reverse(sbuf2)
            sLPBits = sbuf1 & sbuf2
            For j = 0 To 15
                k = k + 1
                If Mid(sLPBits, j + 1, 1) = "0" Then
                    BitButtons(k).Image = frmMainMDI.Image16.Images(5)
                    BitButtons(k).Tag = "0"
                ElseIf Mid(sLPBits, j + 1, 1) = "1" Then
                    BitButtons(k).Image = frmMainMDI.Image16.Images(4)
                    BitButtons(k).Tag = "1"
                End If
            Next
        Next

        ' Only the selected tab's registers are read, one register per request. Tab4 reads 119–134
        ' into txtCounter and Tab5 reads 139–154 into txtTimer, with a fixed 10 ms pause after
        ' ASCII requests. Val("&H" & reply) shows the hex reply in decimal, so "000A" shows 10.
        If SSTab.SelectedTab.Name = "Tab4" Then
            'TCounter
            For i = 0 To 15
                If g_sProtocol = "RTU" Then
                    sReceive = Modbus03H_RTU(g_iStation, 119 + i, 1, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceive = Modbus03H_ASCII(g_iStation, 119 + i, 1, False)
                    Thread.Sleep(10)
                End If
                txtCounter(i).Text = Val("&H" & sReceive)
            Next
        ElseIf SSTab.SelectedTab.Name = "Tab5" Then
            For i = 0 To 15
                If g_sProtocol = "RTU" Then
                    sReceive = Modbus03H_RTU(g_iStation, 139 + i, 1, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sReceive = Modbus03H_ASCII(g_iStation, 139 + i, 1, False)
                    Thread.Sleep(10)
                End If
                txtTimer(i).Text = Val("&H" & sReceive)
            Next
        End If

        ' The CS fields come from the cached module info at g_iModuleIndex and g_iModInfoIndex,
        ' not from this poll.
        txtCSEnable.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable
        txtCSFlag.Text = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
    End Sub

    ''' <summary>
    ''' Toggles one coil, reading its current state from the button's Tag as set by the last poll or
    ''' the last successful click. Tag "0" sends FF (on) and Tag "1" sends 00 (off). The Tag and
    ''' image are flipped locally only after an OK, non-empty reply, and the next poll rereads coil
    ''' 104+Index.
    ''' </summary>
    Private Sub BitButton_Click(ByVal Index As Integer)
        ' When g_sGartatiaKey equals this literal, no bit is written.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim sSendData As String
        Dim sReceive As String
        Dim sON_OFF As String

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        sReceive = ""
        sON_OFF = ""
        If BitButtons(Index).Tag = "0" Then
            sON_OFF = "FF"
        ElseIf BitButtons(Index).Tag = "1" Then
            sON_OFF = "00"
        End If

        ' At level 1 the write goes to station 0, the Modbus broadcast address, which also forces
        ' the RTU writer below whatever g_sProtocol says. Nothing here restores g_iStation
        ' afterwards.
        If m_iLevel = 1 Then
            g_iStation = 0
        End If
        sSendData = sON_OFF & "00"
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        If g_sProtocol = "RTU" Or g_iStation = 0 Then
            sReceive = Modbus05H_RTU(g_iStation, 104 + Index, sON_OFF)
        ElseIf g_sProtocol = "ASCII" Then
            sReceive = Modbus05H_ASCII(g_iStation, 104 + Index, sON_OFF)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' The empty Then branch lets success fall through. Any other status or an empty reply
        ' clears the display, and SettingForTimeout reports g_strErrMessage before returning with
        ' the Tag unchanged.
        If g_strErrMessage = "OK" And sReceive <> "" Then
        Else
            ClearDIDOForTimeout("Disconnected")

            SettingForTimeout(g_strErrMessage, MsgBoxStyle.Exclamation, TimerSearch, False)
            Exit Sub
        End If

        If BitButtons(Index).Tag = "0" Then
            BitButtons(Index).Image = frmMainMDI.Image16.Images(4)
            BitButtons(Index).Tag = "1"
        ElseIf BitButtons(Index).Tag = "1" Then
            BitButtons(Index).Image = frmMainMDI.Image16.Images(5)
            BitButtons(Index).Tag = "0"
        End If

        ' Normal completion restores the cursor, clears the command flag and restarts polling.
        Cursor = Cursors.Default
        '2012/06/18
        g_iSignalFrom = 1
        g_flgCmdPressing = False
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Each of bb0–bb31 passes its own index, matching BitButtons(k) and coil 104+k.
    ''' </summary>
    Private Sub BitButton0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb0.Click
        Call BitButton_Click(0)
    End Sub

    Private Sub BitButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb1.Click
        Call BitButton_Click(1)
    End Sub

    Private Sub BitButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb2.Click
        Call BitButton_Click(2)
    End Sub

    Private Sub BitButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb3.Click
        Call BitButton_Click(3)
    End Sub

    Private Sub BitButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb4.Click
        Call BitButton_Click(4)
    End Sub

    Private Sub BitButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb5.Click
        Call BitButton_Click(5)
    End Sub

    Private Sub BitButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb6.Click
        Call BitButton_Click(6)
    End Sub

    Private Sub BitButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb7.Click
        Call BitButton_Click(7)
    End Sub

    Private Sub BitButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb8.Click
        Call BitButton_Click(8)
    End Sub

    Private Sub BitButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb9.Click
        Call BitButton_Click(9)
    End Sub

    Private Sub BitButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb10.Click
        Call BitButton_Click(10)
    End Sub

    Private Sub BitButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb11.Click
        Call BitButton_Click(11)
    End Sub

    Private Sub BitButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb12.Click
        Call BitButton_Click(12)
    End Sub

    Private Sub BitButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb13.Click
        Call BitButton_Click(13)
    End Sub

    Private Sub BitButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb14.Click
        Call BitButton_Click(14)
    End Sub

    Private Sub BitButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb15.Click
        Call BitButton_Click(15)
    End Sub

    Private Sub BitButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb16.Click
        Call BitButton_Click(16)
    End Sub

    Private Sub BitButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb17.Click
        Call BitButton_Click(17)
    End Sub

    Private Sub BitButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb18.Click
        Call BitButton_Click(18)
    End Sub

    Private Sub BitButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb19.Click
        Call BitButton_Click(19)
    End Sub

    Private Sub BitButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb20.Click
        Call BitButton_Click(20)
    End Sub

    Private Sub BitButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb21.Click
        Call BitButton_Click(21)
    End Sub

    Private Sub BitButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb22.Click
        Call BitButton_Click(22)
    End Sub

    Private Sub BitButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb23.Click
        Call BitButton_Click(23)
    End Sub

    Private Sub BitButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb24.Click
        Call BitButton_Click(24)
    End Sub

    Private Sub BitButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb25.Click
        Call BitButton_Click(25)
    End Sub

    Private Sub BitButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb26.Click
        Call BitButton_Click(26)
    End Sub

    Private Sub BitButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb27.Click
        Call BitButton_Click(27)
    End Sub

    Private Sub BitButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb28.Click
        Call BitButton_Click(28)
    End Sub

    Private Sub BitButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb29.Click
        Call BitButton_Click(29)
    End Sub

    Private Sub BitButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb30.Click
        Call BitButton_Click(30)
    End Sub

    Private Sub BitButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb31.Click
        Call BitButton_Click(31)
    End Sub

    ''' <summary>
    ''' ShowDialog returns only when the dialog closes, so TimerSearch stays off for exactly as long
    ''' as the flag dialog is open.
    ''' </summary>
    Private Sub btnSMFlag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMFlag.Click
        TimerSearch.Enabled = False
        frm1060NFlag.ShowDialog()
        TimerSearch.Enabled = True
    End Sub

    ''' <summary>
    ''' Rereads the counters through ReadCounter(True). SettingParams runs whether or not that
    ''' succeeded, and the localized message 0512 appears only when it did.
    ''' </summary>
    Private Sub cmdRestoreCounter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreCounter.Click

        If CommandButtonPreHandle(TimerSearch) = False Then Exit Sub

        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        Dim bCounterSet As Boolean

        bCounterSet = ReadCounter(True)

        SettingParams(TimerSearch)

        If Not bCounterSet Then Exit Sub

        MsgBox(LoadLangString("0512") & Space(10), MsgBoxStyle.Information, "Vantrex")
    End Sub
End Class
