' Polls a module over the serial port with Modbus RTU or ASCII, driven by TimerSearch ticks. Each
' tick may reload the form and then calls DisplayDIDO, which reads digital inputs, digital
' outputs, burn-out flags, two AQ registers and the grid for the selected tab. On the first good
' tick after a connection, the tick also reads the module's settings and marks the status bar
' "Polling". Last, it retunes the timer interval to how long the tick took. The routines share
' state through globals: g_strErrMessage carries the link result from one call to the next,
' g_flgCmdPressing ends a poll early and re-enables the timer, and g_flgStopQuerying aborts a read
' partway.
Imports System.Threading

Partial Public Class AnalogInputForm
    Inherits System.Windows.Forms.Form

#Region "Variable"

#End Region

#Region "Query"
    Private Sub TimerSearch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        Dim lTimeStart, lTimeSpan, lTimeEnd As Long
        Dim d As Date

        ' A tick does nothing while g_sGartatiaKey holds this literal; DisplayDIDO has the same
        ' guard.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        ' A requested reload runs before any polling, and its flag is cleared. If the reload
        ' leaves g_strErrMessage anything but "OK", the display is cleared as disconnected and
        ' this tick stops.
        If g_flgReloadFrom Then
            frm1013_Load(sender, e)
            g_flgReloadFrom = False
            If g_strErrMessage <> "OK" Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' When the port is already known to be disconnected, the timer is stopped, so no more
        ' ticks run until TimerSearch.Enabled is set again.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        d = Now
        ' Date ticks are 100 ns units, so dividing by 10000 gives milliseconds; the Double result
        ' is rounded when it is stored in the Long.
        lTimeStart = d.Ticks / 10000

        If g_flgQueryDIDO Then
            Call DisplayDIDO()
        End If

        ' If the timer was stopped during DisplayDIDO, the rest of the tick is skipped, including
        ' the status handling and the interval retune.
        If Not TimerSearch.Enabled Then Exit Sub

        ' A g_str0921 result is reset to "OK" and the rest of the tick is skipped, so the next
        ' tick runs normally.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        End If

        If g_strErrMessage = "OK" Then
            ' The settings are read only once per connection, and the "Polling" status text marks
            ' that the read is done. Each read waits Delay(g_iBaudRate) first. If g_flgUpdate is
            ' set, the tick leaves before "Polling" is written, so the next tick tries the
            ' settings again.
            If frmMainMDI.Status4.Text <> "Polling" Then
                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)
                If g_flgUpdate Then Exit Sub

                System.Threading.Thread.Sleep(Delay(g_iBaudRate))
                Call ReadVersion(Me.txtVer)

                Call ReadPODO(False)
                Call ReadCFS(False)
                Call ReadAIType(False)
                Call ReadAQType(False)
                Call ReadMisc(False)
            End If

            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            Call ClearDIDOForTimeout(g_strErrMessage)
        Else
            Call ClearDIDOForTimeout("Disconnected")
        End If

        ' Errors from here to the end are ignored, so a failed Interval assignment keeps the old
        ' interval.
        On Error Resume Next
        d = Now
        lTimeEnd = d.Ticks / 10000
        lTimeSpan = lTimeEnd - lTimeStart + 50
        ' lTimeSpan is the tick's run time plus 50 ms; the interval is only reset when it is more
        ' than 50 ms off run time plus 150, to that. Example: a 400 ms tick gives 450, and a
        ' 1000 ms interval becomes 550.
        If Math.Abs(TimerSearch.Interval - (lTimeSpan + 100)) > 50 Then
            TimerSearch.Interval = lTimeSpan + 100
        End If
    End Sub

    ''' <summary>
    ''' Builds the module name from a reply: the first four characters are kept as text, and the
    ''' next two hex byte pairs are each turned into one character, with a zero code adding nothing.
    ''' For example, "4017" followed by "50" and "00" gives "4017P". The match is an exact
    ''' comparison with g_sModuleType.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        Dim sCode As String
        Dim iCode0, iCode1 As Integer, sHead As String
        Dim sCode1, sCode2 As String

        sCode = Mid(sRet, 1, 4)
        sCode1 = Mid(sRet, 5, 2)
        sCode2 = Mid(sRet, 7, 2)

        iCode0 = Val("&H" & sCode1)
        iCode1 = Val("&H" & sCode2)

        If iCode0 = 0 Then
            sCode1 = ""
        Else
            sCode1 = Chr(iCode0)
        End If

        If iCode1 = 0 Then
            sCode2 = ""
        Else
            sCode2 = Chr(iCode1)
        End If

        sHead = sCode & sCode1 & sCode2
        If g_sModuleType = sHead Then
            IsModuleMatched = True
        Else
            IsModuleMatched = False
        End If
    End Function

    ''' <summary>
    ''' Reads live values in a fixed order: identity check, DI from address 0, DO from 16, burn-out
    ''' from 64, and two registers from 0x10. After each request, a disconnected port or a pressed
    ''' command stops the routine. A command press also re-enables the timer so the next tick
    ''' resumes polling.
    ''' </summary>
    Private Sub DisplayDIDO()
        Dim sDIBin() As String, sDOBin() As String, sTemp As String
        Dim iRet0 As Integer
        Dim sbin0, sbin1 As String
        Dim sBurnOut() As String
        Dim j, k As Integer

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim sLast As String

        iRet0 = -1

        ' From here on, errors do not stop the routine. A failed buffer discard is taken to mean
        ' the port is gone.
        On Error Resume Next
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If

        sTemp = ""

        g_iSignalFrom = 1
        iRet0 = -1
        ' The identity check is skipped while the counter is 0 or 1, and each skip adds one. Any
        ' other value runs the check and resets the counter to 1. So a counter of 2 checks, then 1
        ' becomes 2 and skips, and the checks alternate with skipped calls.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                ' Two registers at address 210 return the module identity that IsModuleMatched
                ' compares.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub

            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

            If IsModuleMatched(g_sModule) Then
                ' Station 0 passes without the register 302 settings check.
                If g_iStation = 0 Then
                    Me.m_flgPass = True
                Else
                    If g_sProtocol = "RTU" Then
                        sTemp = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sTemp = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                    If g_flgStopQuerying Then Exit Sub

                    ' The second byte of the reply is mapped 00/01/02 to n/o/e and must equal the
                    ' first character of g_sSettings. The fourth byte is mapped 00/01 to 1/2 and
                    ' must equal the fifth character. Any mismatch clears m_flgPass and shows
                    ' "Disconnected".
                    sLast = Mid(sTemp, 3, 2)
                    If sLast = "00" Then
                        sLast = "n"
                    ElseIf sLast = "01" Then
                        sLast = "o"
                    ElseIf sLast = "02" Then
                        sLast = "e"
                    End If
                    If sLast <> Mid(g_sSettings, 1, 1) Then
                        Me.m_flgPass = False
                        g_strErrMessage = "Disconnected"
                        Call ClearDIDOForTimeout(g_strErrMessage)
                        Exit Sub
                    Else
                        sLast = Mid(sTemp, 7, 2)
                        If sLast = "00" Then
                            sLast = "1"
                        ElseIf sLast = "01" Then
                            sLast = "2"
                        End If
                        If sLast <> Mid(g_sSettings, 5, 1) Then
                            Me.m_flgPass = False
                            g_strErrMessage = "Disconnected"
                            Call ClearDIDOForTimeout(g_strErrMessage)
                            Exit Sub
                        Else
                            Me.m_flgPass = True
                        End If
                    End If
                End If
            Else
                Me.m_flgPass = False
                g_strErrMessage = "Disconnected"
                Call ClearDIDOForTimeout(g_strErrMessage)
                Exit Sub
            End If
        End If


        ' m_flgPass stays set from the last identity check, so calls without a check reuse that
        ' result.
        If Not Me.m_flgPass Then Exit Sub
        ReDim sDIBin(m_iDI - 1)

        If Not TimerSearch.Enabled Then Exit Sub

        ' Each request is labelled in g_sLog with characters 2 to 5 of the group box caption plus
        ' a step name.
        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Display2"
        If g_sProtocol = "RTU" Then
            sTemp = Modbus01H_RTU(g_iStation, 0, m_iDI, False)     'DI
        Else
            If g_sProtocol = "ASCII" Then
                sTemp = Modbus01H_ASCII(g_iStation, 0, m_iDI, False)
            End If
        End If
        If g_flgStopQuerying Then Exit Sub

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' Up to 8 channels fit in one hex byte, which defaults to "00" when the reply is empty.
        ' The bit string is reversed so that character j+1 is read as channel j.
        If m_iDI <= 8 Then
            If sTemp = "" Then sTemp = "00"
            If g_strErrMessage = "OK" Then
                Me.txtDI.Text = "0x" & sTemp
            Else
                Me.txtDI.Text = ""
            End If
            sTemp = HexToBin(sTemp)
            sTemp = Reverse(sTemp)
        Else
            ' With more than 8 channels the reply holds two bytes, low byte first. The text box
            ' shows the high byte first, so the reply "3401" is shown as "0x0134". Each byte is
            ' reversed on its own, then the two are joined low byte first.
            If sTemp = "" Then sTemp = "0000"
            sbin0 = Mid(sTemp, 1, 2)
            sbin1 = Mid(sTemp, 3, 2)
            If g_strErrMessage = "OK" Then
                Me.txtDI.Text = "0x" & sbin1 & sbin0
            Else
                Me.txtDI.Text = ""
            End If
            sbin0 = HexToBin(sbin0)
            sbin0 = Reverse(sbin0)

            sbin1 = HexToBin(sbin1)
            sbin1 = Reverse(sbin1)
            sTemp = sbin0 & sbin1
        End If

        For j = 0 To m_iDI - 1
            sDIBin(j) = Mid(sTemp, j + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' Characters other than "0" or "1", such as the empty result past the end of the
            ' string, leave that picture and tag unchanged.
            If sDIBin(j) = "0" Then     'short
                picDI(j).Image = ImageBulb.Images(1)
                picDI(j).Tag = "0"
            ElseIf sDIBin(j) = "1" Then 'open
                picDI(j).Image = ImageBulb.Images(0)
                picDI(j).Tag = "1"
            End If

            ' g_flgEnd ends the whole application at once, in the middle of the loop.
            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next j

        ReDim sDOBin(_doCount - 1)

        If Not TimerSearch.Enabled Then Exit Sub

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Display3"
        If g_sProtocol = "RTU" Then
            sTemp = Modbus01H_RTU(g_iStation, 16, _doCount, False)
        Else
            If g_sProtocol = "ASCII" Then
                sTemp = Modbus01H_ASCII(g_iStation, 16, _doCount, False)
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        If _doCount <= 8 Then
            If sTemp = "" Then sTemp = "00"
            If g_strErrMessage = "OK" Then
                Me.txtDO.Text = "0x" & sTemp
            Else
                Me.txtDO.Text = ""
            End If
            sTemp = HexToBin(sTemp)
            sTemp = Reverse(sTemp)
        Else
            If sTemp = "" Then sTemp = "0000"
            sbin0 = Mid(sTemp, 1, 2)
            sbin1 = Mid(sTemp, 3, 2)
            If g_strErrMessage = "OK" Then
                Me.txtDO.Text = "0x" & sbin1 & sbin0
            Else
                Me.txtDO.Text = ""
            End If
            sbin0 = HexToBin(sbin0)
            sbin0 = Reverse(sbin0)

            sbin1 = HexToBin(sbin1)
            ' For outputs, only 4 bits of the second byte are kept, so at most 12 characters
            ' exist. Buttons beyond 12 get "" and keep their old image.
            sbin1 = Strings.Left(Reverse(sbin1), 4)
            sTemp = sbin0 & sbin1
        End If

        For k = 0 To _doCount - 1
            sDOBin(k) = Mid(sTemp, k + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            If sDOBin(k) = "0" Then    'short
                cmdDO(k).Image = frmMainMDI.Image16.Images(5)
                cmdDO(k).Tag = "0"
            ElseIf sDOBin(k) = "1" Then 'open
                cmdDO(k).Image = frmMainMDI.Image16.Images(4)
                cmdDO(k).Tag = "1"
            End If

            If g_flgEnd Then
                End
            End If

            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If

        Next k

        '-- Burn-out status
        ReDim sBurnOut(m_iBurnOut - 1)

        If Not TimerSearch.Enabled Then Exit Sub

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Display4"
        If g_sProtocol = "RTU" Then
            sTemp = Modbus01H_RTU(g_iStation, 64, m_iBurnOut, False)
        Else
            If g_sProtocol = "ASCII" Then
                sTemp = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut, False)
            End If
        End If

        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        End If

        If g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If


        ' Burn-out flags use the same byte decoding as the outputs, including the 4-bit trim of
        ' the second byte.
        If m_iBurnOut <= 8 Then
            If g_strErrMessage = "OK" Then
                Me.txtBurnOut.Text = "0x" & sTemp
            Else
                Me.txtBurnOut.Text = ""
            End If
            sTemp = HexToBin(sTemp)
            sTemp = Reverse(sTemp)
        Else
            sbin0 = Mid(sTemp, 1, 2)
            sbin1 = Mid(sTemp, 3, 2)
            If g_strErrMessage = "OK" Then
                Me.txtBurnOut.Text = "0x" & sbin1 & sbin0
            Else
                Me.txtBurnOut.Text = ""
            End If

            sbin0 = HexToBin(sbin0)
            sbin0 = Reverse(sbin0)

            sbin1 = HexToBin(sbin1)
            sbin1 = Strings.Left(Reverse(sbin1), 4)
            sTemp = sbin0 & sbin1
        End If

        For k = 0 To m_iBurnOut - 1
            sBurnOut(k) = Mid(sTemp, k + 1, 1)
            If sBurnOut(k) = "0" Then    'short
                picBurnOut(k).Image = ImageBulb.Images(1)
                picBurnOut(k).Tag = "0"
            ElseIf sBurnOut(k) = "1" Then 'open
                picBurnOut(k).Image = ImageBulb.Images(0)
                picBurnOut(k).Tag = "1"
            End If
        Next k
        '-- End Of "Burn-out status"

        If Not TimerSearch.Enabled Then Exit Sub

        g_sLog = Mid(Me.grpARModules.Text, 2, 4) & "Display5"
        If g_sProtocol = "RTU" Then
            sTemp = Modbus03H_RTU(g_iStation, &H10, 2, False)
        ElseIf g_sProtocol = "ASCII" Then
            sTemp = Modbus03H_ASCII(g_iStation, &H10, 2, False)
        End If

        ' Each register is four hex digits shown in decimal, so "01F4" is shown as 500.
        sbin0 = Mid(sTemp, 1, 4)
        txtAQ0.Text = Val("&H" & sbin0)
        sbin0 = Mid(sTemp, 5, 4)
        txtAQ1.Text = Val("&H" & sbin0)
        '-- End Of "AQ"

        If m_iSelectedTabIndex = 0 Then
            Call ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            Call ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            Call ReadGridAI3()
        End If

    End Sub

#End Region

End Class
