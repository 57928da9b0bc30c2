' Polls a module over a serial Modbus link on each TimerSearch tick, and keeps three analog-input
' grids' unit labels in step with the input-code combos. The eight combo handlers either arm the
' timer after load or, during load, relabel one grid row through ChangeGridAIUnit. Each tick may
' reload the form, then picks its action from g_strErrMessage: it calls DisplayDIDO, runs a
' one-time parameter read until Status4 reads "Polling", and retunes its own interval. DisplayDIDO
' checks the module's identity and settings on some calls, then reads DI and burn-out bits into
' bulb pictures and refreshes the selected tab's grid. Shared flags such as g_flgCmdPressing,
' g_flgStopQuerying and m_flgPass steer these steps.
Imports System.Threading

Partial Public Class ModuleSettingsForm3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After load, a change only re-arms a stopped TimerSearch when m_flgClick is set, and clearing
    ''' m_flgClick means one click arms it at most once; before load, a non-empty code relabels row
    ''' 0's unit cells.
    ''' </summary>
    Private Sub cboCode0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode0.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            ' An empty code leaves the row's unit labels as they were.
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(0)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 1.
    ''' </summary>
    Private Sub cboCode1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode1.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(1)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 2.
    ''' </summary>
    Private Sub cboCode2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode2.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(2)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 3.
    ''' </summary>
    Private Sub cboCode3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode3.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(3)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 4.
    ''' </summary>
    Private Sub cboCode4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode4.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(4)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 5.
    ''' </summary>
    Private Sub cboCode5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode5.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(5)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 6.
    ''' </summary>
    Private Sub cboCode6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode6.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(6)
        End If
    End Sub
    ''' <summary>
    ''' Same as the row 0 handler, for row 7.
    ''' </summary>
    Private Sub cboCode7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCode7.TextChanged
        If m_flgLoaded Then
            If TimerSearch.Enabled = False And m_flgClick Then
                TimerSearch.Enabled = True
                m_flgClick = False
            End If
        Else
            If sender.Text = "" Then Exit Sub
            ChangeGridAIUnit(7)
        End If
    End Sub
    ''' <summary>
    ''' Chooses labels from the last character of cboInputCode(iRow): "mV" ends in "V", so all four
    ''' unit cells read "V"; any other ending gives alternating °C/°F. Row iRow must exist in all
    ''' three grids.
    ''' </summary>
    Private Sub ChangeGridAIUnit(ByVal iRow As Integer)
        Dim flgC As Boolean
        With GridAI1
            If Strings.Right(cboInputCode(iRow).Text, 1) = "V" Then
                flgC = True
            Else
                flgC = False
            End If
            ' GridAI1 keeps its unit columns at 3, 5, 7 and 9, while GridAI2 and GridAI3 use 3, 5,
            ' 9 and 11.
            .Rows(iRow).Cells(3).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(5).Value = IIf(flgC, "V", "°F")
            .Rows(iRow).Cells(7).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(9).Value = IIf(flgC, "V", "°F")
        End With
        With GridAI2
            If Strings.Right(cboInputCode(iRow).Text, 1) = "V" Then
                flgC = True
            Else
                flgC = False
            End If
            .Rows(iRow).Cells(3).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(5).Value = IIf(flgC, "V", "°F")
            .Rows(iRow).Cells(9).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(11).Value = IIf(flgC, "V", "°F")
        End With
        With GridAI3
            If Strings.Right(cboInputCode(iRow).Text, 1) = "V" Then
                flgC = True
            Else
                flgC = False
            End If
            .Rows(iRow).Cells(3).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(5).Value = IIf(flgC, "V", "°F")
            .Rows(iRow).Cells(9).Value = IIf(flgC, "V", "°C")
            .Rows(iRow).Cells(11).Value = IIf(flgC, "V", "°F")
        End With
    End Sub
    Private Sub TimerSearch_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSearch.Tick
        ' Polling does nothing while g_sGartatiaKey holds this literal.
        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim lThisTick As Long, lLastTick As Long, lInterval As Long

        ' A pending reload reruns the Load handler once; if that does not leave "OK", the display
        ' is cleared as disconnected and the tick ends.
        If g_flgReloadFrom Then
            ModuleSettingsForm3_Load(sender, e)
            g_flgReloadFrom = False
            If Not (g_strErrMessage = "OK") Then
                ClearDIDOForTimeout("Disconnected")
                Exit Sub
            End If
        End If

        ' A lost port stops the timer outright, so no later tick runs until something re-enables
        ' it.
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            TimerSearch.Enabled = False
            Exit Sub
        End If

        ' Ticks count 100 ns units, so dividing by 10000 gives milliseconds; timing starts after
        ' any reload, so a reload is not counted.
        lThisTick = Now.Ticks / 10000
        lLastTick = lThisTick
        If g_flgQueryDIDO Then DisplayDIDO()
        ' DisplayDIDO can switch polling off; in that case the rest of this tick is skipped.
        If TimerSearch.Enabled = False Then Exit Sub

        ' The g_str0921 message is consumed: it is reset to "OK" and this tick does nothing more.
        If g_strErrMessage = g_str0921 Then
            g_strErrMessage = "OK"
            Exit Sub
        ElseIf g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            Exit Sub
        ElseIf g_strErrMessage = "OK" Then
            If Not frmMainMDI.Status4.Text = "Polling" Then
                Thread.Sleep(Delay(g_iBaudRate))
                ReadModuleCommParameters(g_SelectedNode.Text)
                ' The version read is skipped while g_flgUpdate is set.
                If g_flgUpdate Then
                Else
                    Thread.Sleep(Delay(g_iBaudRate))
                    ReadVersion(txtVer)
                End If

                Thread.Sleep(Delay(g_iBaudRate))
                ReadAIType(False)

                Thread.Sleep(Delay(g_iBaudRate))
                ReadMisc(False)
            End If
            frmMainMDI.Status4.Text = "Polling"
        ElseIf g_strErrMessage = "Mismatched module" Then
            ClearDIDOForTimeout(g_strErrMessage)
        Else
            ClearDIDOForTimeout("Disconnected")
        End If

        ' Calculate the next interval
        On Error Resume Next
        lThisTick = Now.Ticks / 10000
        ' The new interval is the elapsed time plus 50 ms, and it is applied (plus 100 more) only
        ' when it differs from the current one by over 50. Example: 400 ms of work with Interval
        ' 1000 gives lInterval 450, a gap of 550, so Interval becomes 550.
        lInterval = lThisTick - lLastTick + 50
        If Math.Abs(TimerSearch.Interval - lInterval) > 50 Then TimerSearch.Interval = lInterval + 100
    End Sub
    ''' <summary>
    ''' Keeps the first four characters of the reply and turns each following hex pair into one
    ''' character, dropping pairs worth 0; "ABCD4100" becomes "ABCD" &amp; Chr(&amp;H41) = "ABCDA".
    ''' The result must equal g_sModuleType exactly.
    ''' </summary>
    Private Function IsModuleMatched(ByVal sRet As String) As Boolean
        'Minor is 001102 => m=00B0 ,n=02
        Dim iMinorNO As Integer, iSubVersionNO As Integer
        Dim sC As String, sN As String, sMinor As String
        Dim flgIsMatched As Boolean
        sC = Mid(sRet, 1, 4)
        sMinor = Mid(sRet, 5, 2)
        sN = Mid(sRet, 7, 2)
        iMinorNO = Val("&H" & sMinor)
        iSubVersionNO = Val("&H" & sN)
        ' A zero value adds nothing, rather than Chr(0).
        If iMinorNO = 0 Then
            sMinor = ""
        Else
            sMinor = Chr(iMinorNO)
        End If
        If iSubVersionNO = 0 Then
            sN = ""
        Else
            sN = Chr(iSubVersionNO)
        End If
        sC = sC & sMinor & sN
        'Major and Minor are similar when they are in HEX from string
        If g_sModuleType = sC Then
            flgIsMatched = True
        Else
            IsModuleMatched = False
            Exit Function
        End If
        Return flgIsMatched
    End Function
    Private Sub DisplayDIDO()
        Dim sH As String, sL As String

        If g_sGartatiaKey = "GartatiaKey" Then Exit Sub

        Dim iIndex As Integer = -1
        On Error Resume Next
        ' Clearing both buffers keeps stale bytes out of the next reply; under Resume Next, any
        ' error here is treated as a lost port.
        SerialPort1.DiscardInBuffer()
        SerialPort1.DiscardOutBuffer()
        If Err.Number > 0 Then
            g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected
            ComIsDisconnected()
            Exit Sub
        End If
        Dim sR1 As String = "", sR2 As String
        g_iSignalFrom = 1
        iIndex = -1
        ' The counter decides when the identity check runs: from 1 it only steps to 2, and from 2
        ' it resets to 1 and checks, so once cycling, every other call checks. On the other calls,
        ' the m_flgPass left by the last check still decides.
        If m_iMonitorCount > -1 And m_iMonitorCount < 2 Then
            m_iMonitorCount = m_iMonitorCount + 1
        Else
            m_iMonitorCount = 1
            If g_sProtocol = "RTU" Then
                ' Two registers at address 210 identify the module; their text goes to
                ' IsModuleMatched.
                g_sModule = Modbus03H_RTU(g_iStation, 210, 2, False)
            Else
                g_sModule = Modbus03H_ASCII(g_iStation, 210, 2, False)
            End If
            If g_flgStopQuerying Then Exit Sub
            If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
                ComIsDisconnected()
                Exit Sub
            ElseIf g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
            If IsModuleMatched(g_sModule) = True Then
                'Checking Station No.=0 for PC is not matched
                If g_iStation = 0 Then
                    m_flgPass = True
                Else
                    If g_sProtocol = "RTU" Then
                        sR1 = Modbus03H_RTU(g_iStation, 302, 2, False)
                    ElseIf g_sProtocol = "ASCII" Then
                        sR1 = Modbus03H_ASCII(g_iStation, 302, 2, False)
                    End If
                    If g_flgStopQuerying Then Exit Sub
                    ' Characters 3-4 of the register 302 reply map 00/01/02 to n/o/e and must
                    ' equal the first character of g_sSettings; any other code stays two
                    ' characters long and can never match.
                    sR2 = Mid(sR1, 3, 2)
                    If sR2 = "00" Then
                        sR2 = "n"
                    ElseIf sR2 = "01" Then
                        sR2 = "o"
                    ElseIf sR2 = "02" Then
                        sR2 = "e"
                    End If
                    If Not sR2 = Mid(g_sSettings, 1, 1) Then
                        m_flgPass = False
                        g_strErrMessage = "Disconnected"
                        ClearDIDOForTimeout(g_strErrMessage)

                        Exit Sub
                    End If

                    ' Characters 7-8 map 00/01 to 1/2 and must equal the fifth character of
                    ' g_sSettings.
                    sR2 = Mid(sR1, 7, 2)
                    If sR2 = "00" Then
                        sR2 = "1"
                    ElseIf sR2 = "01" Then
                        sR2 = "2"
                    End If
                    If Not sR2 = Mid(g_sSettings, 5, 1) Then
                        m_flgPass = False
                        g_strErrMessage = "Disconnected"
                        ClearDIDOForTimeout(g_strErrMessage)

                        Exit Sub
                    End If
                    m_flgPass = True
                End If
            Else
                m_flgPass = False
                g_strErrMessage = "Disconnected"
                ClearDIDOForTimeout(g_strErrMessage)
                Exit Sub
            End If
        End If

        If m_flgPass = False Then Exit Sub

        ' With _diCount at 0 the array is empty and the loop below never runs.
        Dim sDI(_diCount - 1) As String
        If TimerSearch.Enabled = False Then Exit Sub

        ' The log tag is characters 2-5 of the group box caption plus "Display2".
        g_sLog = Strings.Mid(grpARModules.Text, 2, 4) & "Display2"
        'Read DI (Read Coil Status, 01 H) - x bits

        If g_sProtocol = "RTU" Then
            ' Function 01H reads _diCount coil bits starting at address 0.
            sR1 = Modbus01H_RTU(g_iStation, 0, _diCount, False)
        ElseIf g_sProtocol = "ASCII" Then
            sR1 = Modbus01H_ASCII(g_iStation, 0, _diCount, False)
        End If

        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        ' One byte covers up to 8 inputs; an empty reply counts as "00", so every bulb shows off.
        ' Reverse flips the bit string before character iIndex+1 feeds picDI(iIndex).
        If _diCount <= 8 Then
            If sR1 = "" Then sR1 = "00"
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sR1
            Else
                txtDI.Text = ""
            End If
            sR1 = HexToBin(sR1)
            sR1 = Reverse(sR1)
        Else
            ' For two bytes the hex box shows the second byte first: reply "A501" shows "0x01A5",
            ' and the bits are reversed "A5" followed by reversed "01".
            If sR1 = "" Then sR1 = "0000"
            sH = Mid(sR1, 1, 2)
            sL = Mid(sR1, 3, 2)
            If g_strErrMessage = "OK" Then
                txtDI.Text = "0x" & sL & sH
            Else
                txtDI.Text = ""
            End If
            sH = HexToBin(sH)
            sH = Reverse(sH)
            sL = HexToBin(sL)
            sL = Reverse(sL)
            sR1 = sH & sL
        End If
        For iIndex = 0 To _diCount - 1
            sDI(iIndex) = Mid(sR1, iIndex + 1, 1)
            If g_flgStopQuerying Then Exit Sub
            ' "0" shows image 1 and "1" shows image 0; any other character leaves the picture and
            ' Tag unchanged.
            If sDI(iIndex) = "0" Then
                picDI(iIndex).Image = ImageBulb.Images.Item(1)
                picDI(iIndex).Tag = "0"
            ElseIf sDI(iIndex) = "1" Then
                picDI(iIndex).Image = ImageBulb.Images.Item(0)
                picDI(iIndex).Tag = "1"
            End If
            ' g_flgEnd ends the whole program at once.
            If g_flgEnd Then End
            If g_flgCmdPressing Then
                g_flgCmdPressing = False
                TimerSearch.Enabled = True
                Exit Sub
            End If
        Next

        Dim sBurnOut(m_iBurnOut - 1) As String
        If TimerSearch.Enabled = False Then Exit Sub

        g_sLog = Strings.Mid(grpARModules.Text, 2, 4) & "Display3"

        If g_sProtocol = "RTU" Then
            ' Burn-out bits are read as m_iBurnOut coils starting at address 64.
            sR1 = Modbus01H_RTU(g_iStation, 64, m_iBurnOut, False)
        ElseIf g_sProtocol = "ASCII" Then
            sR1 = Modbus01H_ASCII(g_iStation, 64, m_iBurnOut, False)
        End If
        If g_flgStopQuerying Then Exit Sub
        If g_strErrMessage = "COM" & g_iCOMPort & " " & g_strIsDisconnected Then
            ComIsDisconnected()
            Exit Sub
        ElseIf g_flgCmdPressing Then
            g_flgCmdPressing = False
            TimerSearch.Enabled = True
            Exit Sub
        End If
        If m_iBurnOut <= 8 Then
            If g_strErrMessage = "OK" Then
                txtBurnOut.Text = "0x" & sR1
            Else
                txtBurnOut.Text = ""
            End If
            sR1 = HexToBin(sR1)
            sR1 = Reverse(sR1)
        Else
            sH = Mid(sR1, 1, 2)
            sL = Mid(sR1, 3, 2)
            If g_strErrMessage = "OK" Then
                txtBurnOut.Text = "0x" & sL & sH
            Else
                txtBurnOut.Text = ""
            End If
            sH = HexToBin(sH)
            sH = Reverse(sH)
            sL = HexToBin(sL)
            ' Only four bits of the second byte are kept, so the two-byte path maps at most 12
            ' burn-out flags.
            sL = Strings.Left(Reverse(sL), 4)
            sR1 = sH & sL
        End If
        For iIndex = 0 To m_iBurnOut - 1
            sBurnOut(iIndex) = Mid(sR1, iIndex + 1, 1)
            If sBurnOut(iIndex) = "0" Then
                picBurnOut(iIndex).Image = ImageBulb.Images.Item(1)
                picBurnOut(iIndex).Tag = "0"
            ElseIf sBurnOut(iIndex) = "1" Then
                picBurnOut(iIndex).Image = ImageBulb.Images.Item(0)
                picBurnOut(iIndex).Tag = "1"
            End If
        Next
        ' After the CJC read and a 10 ms pause, only the grid on the selected tab is refreshed.
        ReadCJC()

        Thread.Sleep(10)
        If m_iSelectedTabIndex = 0 Then
            ReadGridAI1()
        ElseIf m_iSelectedTabIndex = 1 Then
            ReadGridAI2()
        ElseIf m_iSelectedTabIndex = 2 Then
            ReadGridAI3()
        End If
        ' While the link is OK, one empty input-code combo triggers a single AI-type re-read.
        For iIndex = LBound(cboInputCode) To UBound(cboInputCode)
            If cboInputCode(iIndex).Text = "" And g_strErrMessage = "OK" Then
                ReadAIType(False)
                Exit For
            End If
        Next
    End Sub
End Class
