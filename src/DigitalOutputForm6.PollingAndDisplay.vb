' Polls a module over Modbus RTU or ASCII on a timer and shows its digital inputs, outputs,
' counters and timers on the form. TimerSearch_Tick checks the shared status in g_strErrMessage
' and reads the one-time settings until Status4 reads "Polling". It then calls DisplayDIDO while
' g_flgQueryDIDO is set, and finally retunes its own interval from how long the pass took.
' DisplayDIDO re-checks the module identity and line settings on one pass in twelve, then reads
' coils for the bulbs, buttons and GridMapping rows. A set g_flgCmdPressing aborts a pass at each
' checkpoint and turns the timer back on.
Imports System.Management

Partial Public Class DigitalOutputForm6
    Inherits System.Windows.Forms.Form

    Private Sub cboProtocol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyDown
        ' Delete is remembered here so KeyUp can put the text back, keeping the protocol box
        ' unchanged by that key.
        If e.KeyCode = Keys.Delete Then
            m_sPreCboText = cboProtocol.Text
            m_flgPressDel = True
        Else
            m_flgPressDel = False
        End If
    End Sub

    Private Sub cboProtocol_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboProtocol.KeyUp
        If m_flgPressDel Then cboProtocol.Text = m_sPreCboText
    End Sub

    Private Sub cboProtocol_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboProtocol.KeyPress
        ' Overwrites every typed character before the combo box handles it, so typing cannot edit
        ' the protocol text.
        e.KeyChar = ""
    End Sub

    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim ct As Long
        Dim dt As Long
        Dim ct2 As Long

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds for timing this pass.
        ct = Now.Ticks / 10000

        ' A pending reload reruns the form's Load handler first; if that leaves the status other
        ' than "OK", outputs are cleared as disconnected and the tick ends.
        If g_flgReloadFrom Then
            Call frm3016_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost COM port stops polling entirely until something re-enables the timer.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        If g_flgQueryDIDO Then
            Call DisplayDIDO()
        End If

        ' DisplayDIDO or the routines it calls may leave the timer disabled; in that case the rest
        ' of the tick is skipped.
        If Not TimerSearch.Enabled Then Exit Sub

        ' A status equal to g_str0921 is reset to "OK" and costs this tick only.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' Communication parameters, version, power-on outputs, fail-safe settings and the
            ' Keep/Clear option are read only until the status shows "Polling", which is set at the
            ' end of a successful pass, so later ticks keep what the user sets.
            If frmMainMDI.Status4.Text <> "Polling" Then
                Threading.Thread.Sleep(Delay(g_iBaudRate))
                Call ReadModuleCommParameters(g_SelectedNode.Text)
                ' Leaving here skips setting "Polling", so the next tick retries the whole
                ' settings read.
                If g_flgUpdate Then Exit Sub
                Threading.Thread.Sleep(Delay(g_iBaudRate))
                Call ReadVersion(txtVer)

                Threading.Thread.Sleep(Delay(g_iBaudRate))
                Call ReadPODO(False)

                Threading.Thread.Sleep(Delay(g_iBaudRate))
                Call ReadCFS(False)

                ' Only "00" and "01" pick an option; any other value leaves both radio buttons as
                ' they are.
                If m_sRFOutputOptions = "00" Then
                    optKeepRFValue.Checked = True
                ElseIf m_sRFOutputOptions = "01" Then
                    optClearRFValue.Checked = True
                End If
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If

        ' Errors from here on are ignored so a bad interval value cannot stop the tick.
        On Error Resume Next
        ct2 = Now.Ticks / 10000
        ' dt is the pass time plus 50 ms. A 400 ms pass gives 450; against an interval of 200 the
        ' gap is 250, so the interval becomes 480 for 3016 or 3016U and 550 otherwise. Gaps of 50
        ' ms or less leave it alone.
        dt = ct2 - ct + 50
        If Math.Abs(TimerSearch.Interval - dt) > 50 Then
            If g_sModuleType = "3016" Or g_sModuleType = "3016U" Then
                TimerSearch.Interval = dt + 30
            Else
                TimerSearch.Interval = dt + 100
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds a type name from a register reply: four characters as-is, then two hex bytes turned
    ''' into characters, with zero bytes dropped. "30165500" gives "3016U". True only on an exact
    ''' match with g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim strModule As String
        Dim sChr1 As String
        Dim sChr2 As String
        Dim iChr1 As Integer
        Dim iChr2 As Integer

        strModule = Mid(sRet, 1, 4)
        sChr1 = Mid(sRet, 5, 2)
        sChr2 = Mid(sRet, 7, 2)
        iChr1 = Val("&H" & sChr1)
        iChr2 = Val("&H" & sChr2)
        If iChr1 = 0 Then
            sChr1 = ""
        Else
            sChr1 = Chr(iChr1)
        End If

        If iChr2 = 0 Then
            sChr2 = ""
        Else
            sChr2 = Chr(iChr2)
        End If

        strModule = strModule & sChr1 & sChr2
        If g_sModuleType = strModule Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function

    Private Sub DisplayDIDO()
        Dim sRet() As String
        Dim sReadDIDO As String
        Dim sReadDO As String
        Dim sReadDI As String
        Dim flgOK As Boolean
        Dim sTmp1 As String
        Dim sTmp2 As String
        Dim sResponseDIDO As String
        Dim iSBDO() As String
        Dim iSBDI() As String
        Dim iMapIndex As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        iMapIndex = -1

        On Error Resume Next
        ' A failure while clearing the port buffers is treated as a lost COM port.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If
        g_iSignalFrom = 1

        flgOK = False
        iMapIndex = -1
        sReadDI = "" : sReadDO = "" : sResponseDIDO = ""
        g_flgRedo = True
        ' The identity and settings check runs on one pass in twelve. Eleven passes increment the
        ' counter and go straight to the coil reads; the next resets it to 0 and checks.
        If m_iCounter <= 10 Then
            m_iCounter = m_iCounter + 1
            flgOK = True
        Else
            m_iCounter = 0
            g_sLog = Mid(grpARModules.Text, 2, 4) & "Display1"
            If g_sProtocol = "RTU" Then
                ' Two registers from 210 hold the module type that IsModuleMatched compares.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            Threading.Thread.Sleep(g_iDelay)
            g_flgRedo = False
            If g_flgStopQuerying Then Exit Sub

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                Call ComIsDisconnected()
                Exit Sub
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) = True Then
                ' Station 0 skips the line settings check and is accepted as is.
                If g_iStation = 0 Then
                    flgOK = True
                    GoTo CheckDIDOSteady
                End If
                If g_sProtocol = "RTU" Then
                    sResponseDIDO = Modbus03H_RTU(g_iStation, 302, 2, False)
                ElseIf g_sProtocol = "ASCII" Then
                    sResponseDIDO = Modbus03H_ASCII(g_iStation, 302, 2, False)
                End If
                Threading.Thread.Sleep(g_iDelay)
                If g_flgStopQuerying Then Exit Sub

                ' Characters 3–4 give parity (00 n, 01 o, 02 e), compared with the first character
                ' of g_sSettings. Characters 7–8 give stop bits (00 is 1, 01 is 2), compared with
                ' the fifth. Only when both match does flgOK become True. Otherwise the coil reads
                ' below are skipped and every channel shows 0.
                sTmp1 = Mid(sResponseDIDO, 3, 2)
                Select Case sTmp1
                    Case "00"
                        sTmp1 = "n"
                    Case "01"
                        sTmp1 = "o"
                    Case "02"
                        sTmp1 = "e"
                End Select
                If sTmp1 <> Mid(g_sSettings, 1, 1) Then
                Else
                    sTmp1 = Mid(sResponseDIDO, 7, 2)
                    Select Case sTmp1
                        Case "00"
                            sTmp1 = "1"
                        Case "01"
                            sTmp1 = "2"
                    End Select
                    If sTmp1 <> Mid(g_sSettings, 5, 1) Then
                    Else
                        flgOK = True
                    End If
                End If
                GoTo CheckDIDOSteady
            End If

            ' A type mismatch is reported as a disconnection and clears the display.
            g_strErrMessage = "Disconnected"
            Call ClearDIDOForTimeout(g_strErrMessage)
            Exit Sub
        End If
CheckDIDOSteady:
        ReDim sRet(_diCount - 1)

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display2"
        If g_sProtocol = "RTU" And flgOK = True Then
            ' DI coils start at address 0; with flgOK False nothing is read and the empty reply is
            ' replaced by zeros below.
            sReadDIDO = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        ElseIf g_sProtocol = "ASCII" And flgOK = True Then
            sReadDIDO = Modbus01H_ASCII(g_iStation, 0, _diCount, False)
        End If

        Threading.Thread.Sleep(g_iDelay)
        If g_flgStopQuerying Then Exit Sub


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Up to eight inputs fit in one byte. The bit string is reversed, and the loop then reads
        ' position i+1 for channel i.
        If _diCount <= 8 Then
            If sReadDIDO = "" Then
                sReadDIDO = "00"
            End If
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sReadDIDO
            Else
                txtDI.Text = ""
            End If
            sReadDI = HexToBin(sReadDIDO)
            sReadDIDO = Reverse(sReadDI)
        Else
            If sReadDIDO = "" Then
                sReadDIDO = "0000"
            End If
            ' Two bytes are shown with the second byte first, so a reply "A1B2" displays as
            ' "0xB2A1". Each byte is reversed on its own before the two are joined.
            sTmp1 = Mid(sReadDIDO, 1, 2)
            sTmp2 = Mid(sReadDIDO, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sTmp2 & sTmp1
            Else
                txtDI.Text = ""
            End If

            sTmp1 = HexToBin(sTmp1)
            sTmp1 = Reverse(sTmp1)
            sTmp2 = HexToBin(sTmp2)
            sTmp2 = Reverse(sTmp2)
            sReadDIDO = sTmp1 & sTmp2
        End If

        ' iMapIndex runs on from the DI rows into the DO rows, so GridMapping needs at least
        ' _diCount + DoCount rows. Addresses are padded to two digits: i = 0 gives "00001".
        ' Channel labels are zero-based: "DI CH:00".
        For i = 0 To _diCount - 1
            ReDim Preserve iSBDI(i)
            iSBDI(i) = Mid(sReadDIDO, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If iSBDI(i) = "0" Then
                picDI(i).Image = ImageBulb.Images(1)
                picDI(i).Tag = "0"
            ElseIf iSBDI(i) = "1" Then
                picDI(i).Image = ImageBulb.Images(0)
                picDI(i).Tag = "1"
            End If
            ' End terminates the whole application at once.
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            With GridMapping
                iMapIndex += 1
                .Rows(iMapIndex).Cells(0).Value = "000" & IIf(Len(CStr(i + 1)) = 2, i + 1, "0" & CStr(i + 1))
                .Rows(iMapIndex).Cells(1).Value = "Bit"
                .Rows(iMapIndex).Cells(2).Value = iSBDI(i)
                sTmp1 = i
                sTmp1 = IIf(Len(sTmp1) = 2, sTmp1, "0" & sTmp1)
                .Rows(iMapIndex).Cells(3).Value = "DI CH:" & sTmp1
            End With
        Next
        ReDim sRet(DoCount - 1)

        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display3"
        If g_sProtocol = "RTU" And flgOK = True And g_strErrMessage = "OK" Then
            ' DO coils start at address 16 and are read only if the check passed and the status is
            ' still "OK".
            sReadDO = Modbus01H_RTU(g_iStation, 16, DoCount, False)
        ElseIf g_sProtocol = "ASCII" And flgOK = True And g_strErrMessage = "OK" Then
            sReadDO = Modbus01H_ASCII(g_iStation, 16, DoCount, False)
        End If

        Threading.Thread.Sleep(g_iDelay)


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If DoCount <= 8 Then
            If sReadDO = "" Then
                sReadDO = "00"
            End If
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sReadDO
            Else
                txtDO.Text = ""
            End If
            sReadDO = HexToBin(sReadDO)
            sReadDO = Reverse(sReadDO)
        Else
            If sReadDO = "" Then
                sReadDO = "0000"
            End If
            sTmp1 = Mid(sReadDO, 1, 2)
            sTmp2 = Mid(sReadDO, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" & sTmp2 & sTmp1
            Else
                txtDO.Text = ""
            End If

            sTmp1 = HexToBin(sTmp1)
            sTmp1 = Reverse(sTmp1)
            sTmp2 = HexToBin(sTmp2)
            ' Only four bits of the second byte are kept, so the string holds twelve channels. For
            ' a channel past that, Mid returns an empty string, which matches neither branch and
            ' leaves the button image unchanged.
            sTmp2 = Strings.Left(Reverse(sTmp2), 4)
            sReadDO = sTmp1 & sTmp2
        End If

        For i = 0 To DoCount - 1
            ReDim Preserve iSBDO(i)
            iSBDO(i) = Mid(sReadDO, i + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If iSBDO(i) = "0" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(5)
                cmdDO(i).Tag = "0"
            ElseIf iSBDO(i) = "1" Then
                cmdDO(i).Image = frmMainMDI.Image16.Images(4)
                cmdDO(i).Tag = "1"
            End If
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            With GridMapping
                iMapIndex += 1
                ' DO rows number from 17: i = 0 gives "00017".
                .Rows(iMapIndex).Cells(0).Value = "000" & CStr(16 + i + 1)
                .Rows(iMapIndex).Cells(1).Value = "Bit"
                .Rows(iMapIndex).Cells(2).Value = iSBDO(i)
                sTmp1 = i
                sTmp1 = IIf(Len(sTmp1) = 2, sTmp1, "0" & sTmp1)
                .Rows(iMapIndex).Cells(3).Value = "DO CH:" & sTmp1
            End With
        Next
        g_flgRedo = True
        g_sLog = Mid(grpARModules.Text, 2, 4) & "Display4"
        If g_sProtocol = "RTU" And flgOK = True And g_strErrMessage = "OK" Then
            ' Two registers from 214 hold the enable state and flag parsed below.
            sResponseDIDO = Modbus03H_RTU(g_iStation, 214, 2, False)
        ElseIf g_sProtocol = "ASCII" And flgOK = True And g_strErrMessage = "OK" Then
            sResponseDIDO = Modbus03H_ASCII(g_iStation, 214, 2, False)
        End If

        Threading.Thread.Sleep(g_iDelay)
        g_flgRedo = False
        If g_flgStopQuerying Then Exit Sub


        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Call ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' The reply holds four hex characters for the enable state, then four for the flag. "0000"
        ' means disabled and clears the stored flag. When the read above was skipped, both keep
        ' their last state.
        If flgOK = True And g_strErrMessage = "OK" Then
            g_sCSEnable = Mid(sResponseDIDO, 1, 4)
            g_sCSFlag = Mid(sResponseDIDO, 5, 4)
            If g_sCSEnable = "0000" Then
                g_sCSEnable = "Disabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = ""
                g_sCSFlag = ""
            Else
                g_sCSEnable = "Enabled"
                g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSEnable = g_sCSEnable
                ' A flag of "0000" or empty, or any value other than "0001", keeps the flag stored
                ' for this module. "0001" stamps the current time and stores it.
                If g_sCSFlag = "0000" Or g_sCSFlag = "" Then
                    g_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
                ElseIf g_sCSFlag = "0001" Then
                    g_sCSFlag = Now
                    g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag = g_sCSFlag
                Else
                    g_sCSFlag = g_arrCOMModule(g_iModuleIndex).arrModuleInfo(g_iModInfoIndex).sCSFlag
                End If
            End If
        End If

        ' Only the visible tab is refreshed. Counters come from registers 119–134 and timers from
        ' 139–154, one register per request. If the status is not "OK", no request is made and the
        ' previous reply is shown again. Val with "&H" turns hex into decimal, so "001A" shows as
        ' 26.
        If SSTabRFValue.SelectedTab.Name = "TabCounter" Then
            Threading.Thread.Sleep(1)
            m_iAddr = 119
            For i = 0 To 15
                If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                    sResponseDIDO = Modbus03H_RTU(g_iStation, m_iAddr + i, 1, False)
                ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                    sResponseDIDO = Modbus03H_ASCII(g_iStation, m_iAddr + i, 1, False)
                End If
                txtCounter(i).Text = Val("&H" & sResponseDIDO)
            Next
        ElseIf SSTabRFValue.SelectedTab.Name = "TabTimer" Then
            Threading.Thread.Sleep(1)
            m_iAddr = 139
            For i = 0 To 15
                If g_sProtocol = "RTU" And g_strErrMessage = "OK" Then
                    sResponseDIDO = Modbus03H_RTU(g_iStation, m_iAddr + i, 1, False)
                ElseIf g_sProtocol = "ASCII" And g_strErrMessage = "OK" Then
                    sResponseDIDO = Modbus03H_ASCII(g_iStation, m_iAddr + i, 1, False)
                End If
                txtTimer(i).Text = Val("&H" & sResponseDIDO)
            Next
        End If
        ' The boxes are rewritten on each pass, showing the last known values when the read was
        ' skipped.
        txtCSEnable.Text = g_sCSEnable
        txtCSFlag.Text = g_sCSFlag
    End Sub

    Private Sub cmdRFSettings1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings1.Click
        ' Buttons 1, 2, 3 and 5 all go through the same cmdRFSettingsClick routine.
        cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings2.Click
        cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings3.Click
        cmdRFSettingsClick()
    End Sub

    Private Sub cmdRFSettings5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRFSettings5.Click
        cmdRFSettingsClick()
    End Sub

End Class
