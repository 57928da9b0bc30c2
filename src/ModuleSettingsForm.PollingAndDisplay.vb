' Polls a serial-connected module on each timer tick and shows its digital inputs, digital
' outputs, burn-out flags and two register values on the form. The tick handler first deals with a
' pending reload and with error states, then calls DisplayDIDO. DisplayDIDO confirms the module's
' identity and settings on alternate calls before it reads coils and registers over Modbus RTU or
' ASCII. State is shared through globals such as g_strErrMessage, g_flgCmdPressing and
' g_flgStopQuerying, and through m_iMonitorCount and m_flgPass, which carry the identity check
' between calls. After each pass the handler retunes the timer interval to the measured duration.
Partial Public Class ModuleSettingsForm
    Inherits System.Windows.Forms.Form

    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick


        ' Returns at once when g_sGartatiaKey holds the literal "GartatiaKey"; DisplayDIDO makes
        ' the same test.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim iInterval As Long
        Dim iStart As Long
        Dim iEnd As Long

        ' A pending reload reruns frm1012_Load and clears the flag before any polling. If the load
        ' leaves an error, the displays are cleared as disconnected and this tick ends.
        If g_flgReloadFrom Then
            frm1012_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                Call ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost port stops the timer itself, so polling resumes only when something else
        ' re-enables TimerSearch.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks are 100 ns units, so dividing by 10000 gives milliseconds for the duration
        ' measured at the end.
        iStart = Now.Ticks / 10000

        If g_flgQueryDIDO = True Then
            ' This is the same range test that makes DisplayDIDO rerun the identity check.
            ' Clearing m_flgPass here stops a result from an earlier check from carrying into the
            ' new one.
            If m_iMonitorCount < 0 Or m_iMonitorCount >= 2 Then m_flgPass = False

            Call DisplayDIDO()

        End If


        ' The timer can be disabled during DisplayDIDO, for example on a lost port; the rest of
        ' the tick is then skipped.
        If Me.TimerSearch.Enabled = False Then Exit Sub
        ' An error equal to g_str0921 is consumed here: it is reset to "OK" so the next tick polls
        ' normally, and this tick reads nothing more.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then Exit Sub

        If g_strErrMessage = "OK" Then

            If frmMainMDI.Status4.Text <> "Polling" Then

                Call Delay(g_iBaudRate)
                Call ReadModuleCommParameters(g_SelectedNode.Text)

                ' When g_flgUpdate is set, the version read is skipped.
                If g_flgUpdate Then
                Else
                    Call Delay(g_iBaudRate)
                    Call ReadVersion(txtVer)
                End If

                Call ReadPODO(False)
                Call ReadCFS(False)
                Call ReadAIType(False)
                Call ReadAQType(False)
                Call ReadMisc(False)

            End If
            frmMainMDI.Status4.Text = "Polling"
        Else
            ' A module-type mismatch keeps its own message; every other error is shown as
            ' "Disconnected".
            If g_strErrMessage = "Mismatched module" Then
                Call ClearDIDOForTimeout(g_strErrMessage)
            Else
                Call ClearDIDOForTimeout("Disconnected")
            End If
        End If

        On Error Resume Next
        iEnd = Now.Ticks / 10000
        iInterval = iEnd - iStart + 50

        ' If a pass took 300 ms, iInterval is 350. With Interval 1000 the gap exceeds 50, so
        ' Interval becomes 450. With Interval 400 the gap is exactly 50, so the interval stays.
        If Math.Abs(TimerSearch.Interval - iInterval) > 50 Then TimerSearch.Interval = iInterval + 100

    End Sub

    ''' <summary>
    ''' Builds a type name from the reply: the first four characters are kept as text, the next two
    ''' hex pairs become characters, and zero pairs are dropped. For example, "ABCD4500" gives
    ''' "ABCD" + "E" + "", i.e. "ABCDE". The result must equal g_sModuleType exactly.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean

        Dim sHigh As String
        Dim sLow As String
        Dim sAscii1 As String
        Dim sAscii2 As String
        Dim iHigh As Integer
        Dim iLow As Integer

        sAscii1 = Mid$(sRet, 1, 4)
        sHigh = Mid$(sRet, 5, 2)
        sLow = Mid$(sRet, 7, 2)

        iHigh = Val("&H" + sHigh)
        iLow = Val("&H" + sLow)

        If iHigh = 0 Then
            sHigh = ""
        Else
            sHigh = Chr(iHigh)
        End If

        If iLow = 0 Then
            sLow = ""
        Else
            sLow = Chr(iLow)
        End If

        sAscii2 = sAscii1 + sHigh + sLow

        If g_sModuleType = sAscii2 Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If

    End Function

    ''' <summary>
    ''' Reads in a fixed order: the identity check when due, inputs from coil 0, outputs from coil
    ''' 16, burn-out flags from coil 64, two registers from 16, then the grid for the selected tab.
    ''' Between reads, a lost port, the stop flag or a pressed command ends the pass. A pressed
    ''' command also clears its flag and re-enables the timer.
    ''' </summary>
    Private Sub DisplayDIDO()

        Dim sHi As String
        Dim sLo As String
        Dim iValue As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub
        Dim sDIArr() As String
        Dim sDOArr() As String
        Dim sBurnOutArr() As String

        Dim iChIdx As Integer

        iChIdx = -1

        On Error Resume Next
        ' Emptying both buffers keeps stale bytes from an earlier exchange out of the replies. Any
        ' error while doing so is treated as a lost port.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()

        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            Call ComIsDisconnected()
            Exit Sub
        End If

        '' Display other setting and get DI from module

        Dim sDIModBus As String = ""

        g_iSignalFrom = 1
        iChIdx = (-1)

        ' The identity check runs when the count is 2 or out of range. Other passes reach QUIT
        ' with m_flgPass kept from the last check.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then

            ' The counter steps from 1 to 2 on the call after a check, and the call after that
            ' finds 2 and checks again. So the check runs on every second call, and on the first
            ' call whenever the counter starts outside 0 to 1.
            m_iMonitorCount = m_iMonitorCount + 1

        Else

            m_iMonitorCount = 1

            If (g_sProtocol = "RTU") Then
                ' The reply from register 210 is what IsModuleMatched compares against
                ' g_sModuleType.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2)
            End If
            If g_flgStopQuerying = True Then Exit Sub
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If
            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) = True Then

                ' At station 0 a type match alone passes, and the settings comparison is skipped.
                If g_iStation = 0 Then
                    m_flgPass = True
                    GoTo QUIT
                End If


                If g_sProtocol = "RTU" Then
                    ' Register 302 is compared with g_sSettings. Reply byte 2 maps 00/01/02 to
                    ' n/o/e and must equal the first settings character. Reply byte 4 maps 00/01
                    ' to 1/2 and must equal the fifth. Any other code stays as hex text.
                    sDIModBus = Modbus03H_RTU(g_iStation, 302, 2)
                ElseIf g_sProtocol = "ASCII" Then
                    sDIModBus = Modbus03H_ASCII(g_iStation, 302, 2)
                End If
                If g_flgStopQuerying = True Then Exit Sub
                sLo = Mid$(sDIModBus, 3, 2)

                If sLo = "00" Then
                    sLo = "n"
                ElseIf sLo = "01" Then
                    sLo = "o"
                ElseIf sLo = "02" Then
                    sLo = "e"
                End If

                If sLo <> Mid$(g_sSettings, 1, 1) Then
                    GoTo BYCOMPARE
                End If

                sHi = Mid$(sDIModBus, 7, 2)

                If sHi = "00" Then
                    sHi = "1"
                ElseIf sHi = "01" Then
                    sHi = "2"
                End If

                If sHi <> Mid$(g_sSettings, 5, 1) Then
                    GoTo BYCOMPARE
                End If

                m_flgPass = True

            Else

' Reached on a type mismatch or a settings mismatch; both clear the displays as "Disconnected".
BYCOMPARE:

                m_flgPass = False
                g_strErrMessage = "Disconnected"
                Call ClearDIDOForTimeout(g_strErrMessage)


                Exit Sub

            End If

        End If


QUIT:

        ' Calls that skipped the check rely on m_flgPass from the last check.
        If m_flgPass = False Then Exit Sub


        ReDim sDIArr(m_iDI - 1)

        If TimerSearch.Enabled = False Then Exit Sub

        ' g_sLog records which read stage is running, prefixed with four characters of the group
        ' box title.
        g_sLog = Mid(grpARModules.Text, 2, 4) + "Display2"


        If (g_sProtocol = "RTU") Then
            sDIModBus = Modbus01H_RTU(g_iStation, 0, m_iDI)

        ElseIf (g_sProtocol = "ASCII") Then
            sDIModBus = Modbus01H_ASCII(g_iStation, 0, m_iDI)

        End If
        If g_flgStopQuerying = True Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' Up to 8 channels arrive as one hex byte, and an empty reply counts as all off. The bit
        ' string is reversed so that character n+1 is read for channel n.
        If m_iDI <= 8 Then

            If sDIModBus = "" Then sDIModBus = "00"

            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" + sDIModBus
            Else
                txtDI.Text = ""
            End If

            sDIModBus = HexToBin(sDIModBus)
            sDIModBus = Reverse(sDIModBus)

        Else

            ' With more than 8 channels, the reply's first byte is sHi and its second is sLo. The
            ' text box shows them swapped: a reply of "0F01" displays as "0x010F". The channel
            ' string is the first byte's bits followed by the second's.
            If sDIModBus = "" Then sDIModBus = "0000"

            sHi = Mid$(sDIModBus, 1, 2)
            sLo = Mid$(sDIModBus, 3, 2)

            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" + sLo + sHi
            Else
                txtDI.Text = ""
            End If

            sHi = HexToBin(sHi)
            sHi = Reverse(sHi)

            sLo = HexToBin(sLo)
            sLo = Reverse(sLo)

            sDIModBus = sHi + sLo

        End If

        ' The Tag keeps each state: "0" shows image 1 and "1" shows image 0. Any other character,
        ' including the empty result past the string's end, leaves the picture unchanged.
        For iChIdx = 0 To m_iDI - 1

            sDIArr(iChIdx) = Mid$(sDIModBus, iChIdx + 1, 1)

            If g_flgStopQuerying = True Then Exit Sub

            '0 for bulb off
            '1 for bulb on

            If sDIArr(iChIdx) = "0" Then
                picDI(iChIdx).Image = ImageBulb.Images(1)
                picDI(iChIdx).Tag = "0"
            ElseIf sDIArr(iChIdx) = "1" Then
                picDI(iChIdx).Image = ImageBulb.Images(0)
                picDI(iChIdx).Tag = "1"
            End If

            ' End here terminates the whole application, not just this pass.
            If g_flgEnd = True Then End

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

        Next iChIdx

        ReDim sDOArr(m_iDO - 1)

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) + "Display3"

        If (g_sProtocol = "RTU") Then
            sDIModBus = Modbus01H_RTU(g_iStation, 16, m_iDO)
        ElseIf (g_sProtocol = "ASCII") Then
            sDIModBus = Modbus01H_ASCII(g_iStation, 16, m_iDO)
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        If m_iDO <= 8 Then

            If sDIModBus = "" Then sDIModBus = "00"

            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" + sDIModBus
            Else
                txtDO.Text = ""
            End If

            sDIModBus = HexToBin(sDIModBus)
            sDIModBus = Reverse(sDIModBus)

        Else

            If sDIModBus = "" Then sDIModBus = "0000"

            sHi = Mid$(sDIModBus, 1, 2)
            sLo = Mid$(sDIModBus, 3, 2)

            If g_strErrMessage = "OK" Then
                txtDO.Text = "0x" + sLo + sHi
            Else
                txtDO.Text = ""
            End If

            sHi = HexToBin(sHi)
            sHi = Reverse(sHi)

            sLo = HexToBin(sLo)
            ' Only four bits of the second output byte are kept, so the channel string has 12
            ' characters. Channels beyond 12 read empty and keep their current image.
            sLo = Strings.Left(Reverse(sLo), 4)

            sDIModBus = sHi + sLo

        End If

        For iChIdx = 0 To m_iDO - 1

            sDOArr(iChIdx) = Mid$(sDIModBus, iChIdx + 1, 1)

            If g_flgStopQuerying = True Then Exit Sub

            '0 for bulb off
            '1 for bulb on

            If sDOArr(iChIdx) = "0" Then
                cmdDO(iChIdx).Image = frmMainMDI.Image16.Images(5)
                cmdDO(iChIdx).Tag = "0"
            ElseIf sDOArr(iChIdx) = "1" Then
                cmdDO(iChIdx).Image = frmMainMDI.Image16.Images(4)
                cmdDO(iChIdx).Tag = "1"
            End If

            If g_flgEnd = True Then End

            If g_flgCmdPressing = True Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

        Next iChIdx


        ReDim sBurnOutArr(m_iBurnOut - 1)

        If TimerSearch.Enabled = False Then Exit Sub
        g_sLog = Mid(grpARModules.Text, 2, 4) + "Display4"

        If (g_sProtocol = "RTU") Then
            sDIModBus = Modbus01H_RTU(g_iStation, 64, m_iBurnOut) 'Burn Out
        ElseIf (g_sProtocol = "ASCII") Then
            sDIModBus = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut)
        End If
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing = True Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If

        ' Unlike the input and output reads, this read has no default for an empty reply. Above 8
        ' channels the text box is left as it was.
        If m_iBurnOut <= 8 Then

            If g_strErrMessage = "OK" Then
                txtBurnOut.Text = "0x" + sDIModBus
            Else
                txtBurnOut.Text = ""
            End If

            sDIModBus = HexToBin(sDIModBus)
            sDIModBus = Reverse(sDIModBus)

        Else

            sHi = Mid$(sDIModBus, 1, 2)
            sLo = Mid$(sDIModBus, 3, 2)

            sHi = HexToBin(sHi)
            sHi = Reverse(sHi)

            sLo = HexToBin(sLo)
            sLo = Strings.Left(Reverse(sLo), 4)

            sDIModBus = sHi + sLo

        End If

        For iChIdx = 0 To m_iBurnOut - 1

            sBurnOutArr(iChIdx) = Mid$(sDIModBus, iChIdx + 1, 1)

            '0 for bulb off
            '1 for bulb on

            If sBurnOutArr(iChIdx) = "0" Then
                picBurnOut(iChIdx).Image = ImageBulb.Images(1)
                picBurnOut(iChIdx).Tag = "0"
            ElseIf sBurnOutArr(iChIdx) = "1" Then
                picBurnOut(iChIdx).Image = ImageBulb.Images(0)
                picBurnOut(iChIdx).Tag = "1"
            End If

        Next iChIdx

        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Mid(grpARModules.Text, 2, 4) + "Display5"

        If (g_sProtocol = "RTU") Then
            ' Two registers from address 16 follow. The first four hex digits go to txtAQ0 and the
            ' next four to txtAQ1, shown as decimal; for example, "03E8" shows 1000.
            sDIModBus = Modbus03H_RTU(g_iStation, 16, 2)
        ElseIf (g_sProtocol = "ASCII") Then
            sDIModBus = Modbus03H_ASCII(g_iStation, 16, 2)
        End If

        sHi = Mid$(sDIModBus, 1, 4)
        iValue = Val("&H" + sHi)
        If g_strErrMessage = "OK" Then
            txtAQ0.Text = iValue
        Else
            txtAQ0.Text = ""
        End If

        sHi = Mid$(sDIModBus, 5, 4)
        iValue = Val("&H" + sHi)
        If g_strErrMessage = "OK" Then
            txtAQ1.Text = iValue
        Else
            txtAQ1.Text = ""
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        ' Only the grid of the selected tab is refreshed. Any other tab index reads nothing more.
        If (m_iSelectedTabIndex = 0) Then
            Call ReadGridAI1()
        ElseIf (m_iSelectedTabIndex = 1) Then
            Call ReadGridAI2()
        ElseIf (m_iSelectedTabIndex = 2) Then
            Call ReadGridAI3()
        End If

    End Sub

End Class
